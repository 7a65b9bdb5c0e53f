' Telerik report of threat frequency for one company. Setting IdEmpresa copies the id into the
' report parameter of the same name. When Telerik raises NeedDataSource, the handler loads that
' company's data from the element configuration service and binds it. The shared functions supply
' localized captions and company name and license text for a given company id.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports System.Data
Partial Public Class ReporteFrecuenciaAmenaza


    Dim _idEmpresa As Integer

    Public Sub New()
        InitializeComponent()
        ' With no data source set, Telerik raises NeedDataSource, which is where the data is
        ' loaded.
        Me.DataSource = Nothing
    End Sub

    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is set before the field is stored, so both hold the same id
            ' once the setter returns.
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresas As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row is read, so the id must match a loaded company.
        Return empresas.tblEmpresa.Item(0).nombreEmpresa
    End Function

    Private Sub ReporteFrecuenciaAmenaza_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim servicio As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dataSet As DataSet = servicio.ConsultarFrecuenciaAmenaza(IdEmpresa)
        ' The first returned table is merged into a new table named "Table", which is the name
        ' DataMember selects next.
        Dim tblafectacion As New DataTable("Table")
        tblafectacion.Merge(dataSet.Tables(0))
        processingReport.DataMember = "Table"
        ' The table is bound to the processing instance passed as sender, not to the report
        ' definition.
        processingReport.DataSource = tblafectacion
    End Sub

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function ReporteFrecuenciaAmenaza() As String
        Return My.Resources.Idioma.ReporteFrecuenciaAmenaza
    End Function


    Public Shared Function NumVeces() As String
        Return My.Resources.Idioma.NumVeces
    End Function


    Public Shared Function Descripcion() As String
        Return My.Resources.Idioma.Descripcion
    End Function


    Public Shared Function Probabilidad() As String
        Return My.Resources.Idioma.Probabilidad
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New DaoEmpresa
        Dim dataset As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The result is "ControlRisk®, ", the localized Licencia word, a space, then nombreEmpresa
        ' from the first row of the license query.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dataset.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
