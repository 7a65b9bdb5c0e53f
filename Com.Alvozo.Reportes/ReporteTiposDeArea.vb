' Defines a Telerik report that lists the area types of one company. Setting IdEmpresa copies the
' id into the report's "IdEmpresa" parameter and keeps it in a field. At render time the
' NeedDataSource handler uses that id to fetch the area types through the service locator, copies
' them into a table named "Table" and binds that table. The shared functions return localized
' captions, the current company name and a licence line as strings.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP

Partial Public Class ReporteTiposDeArea

    Public Sub New()
        Me.InitializeComponent()
        ' Telerik raises NeedDataSource only while DataSource is Nothing, so clearing it here lets
        ' the handler below supply the data.
        Me.DataSource = Nothing
    End Sub

    Dim _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal empresa As Integer)
            InicializarEmpresa(empresa)
            _idEmpresa = empresa
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters.Item("IdEmpresa").Value = IdEmpresa
    End Sub
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim proxy As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim Empresa As DsEmpresa = proxy.CargarEmpresa(IdEmpresa)
        ' Reads only the first row, so an empty result throws instead of returning Nothing.
        Return Empresa.tblEmpresa(0).nombreEmpresa
    End Function
    Public Shared Function ReporteTiposDeArea() As String

        Return My.Resources.Idioma.ReporteTiposDeArea

    End Function


    Private Sub ReporteTiposDeArea_NeedDataSource(sender As Object, e As System.EventArgs) Handles Me.NeedDataSource
        Dim Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim proxy As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim ds As DsTipoArea
        ' Uses the IdEmpresa property, so it must be set before the report renders.
        ds = proxy.ConsultarTiposDeAreaPorEmpresa(IdEmpresa)
        ' Merge copies the rows into a standalone table whose name has to match the DataMember set
        ' next.
        Dim dt As New DataTable("Table")
        dt.Merge(ds.TblTipoArea)
        Report.DataMember = "Table"
        Report.DataSource = dt

    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim proxy As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim dsLicencia As DataSet = empresa.LicenciaAdquirida(IdEmpresa)

        ' The result reads "ControlRisk®, " followed by the localized Licencia text, a space, and
        ' nombreEmpresa from the first row of the first table.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function

End Class
