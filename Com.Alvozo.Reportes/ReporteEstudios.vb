' Builds a Telerik report that lists one company's studies. Setting IdEmpresa first copies the
' value into the "IdEmpresa" report parameter and then stores it in the field. When Telerik raises
' NeedDataSource, the handler uses that stored value to load the studies, copies them into a table
' named "Table" and binds that table to the processing report. The shared functions give report
' expressions their localized label text, plus the company name and licence text.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Processing

Partial Public Class ReporteEstudios
    Inherits Telerik.Reporting.Report

    Dim _idEmpresa As Integer
    Public Sub New()
        InitializeComponent()
        ' With no DataSource set, Telerik raises NeedDataSource, so rows come only from the
        ' handler below.
        Me.DataSource = Nothing
    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the backing field, so both hold the same
            ' company id.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Int32)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As Object
        Dim srv As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dataSet As DsEmpresa = srv.CargarEmpresa(IdEmpresa)
        ' Reads only the first row of tblEmpresa, so an empty result raises an index exception.
        Return dataSet.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function TipoEstudio() As String
        Return My.Resources.Idioma.TipoEstudio
    End Function

    Public Shared Function FechaCreacion() As String
        Return My.Resources.Idioma.FechaCreacion
    End Function

    Private Sub ReporteEstudios_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        ' The sender is the runtime processing instance, and the data is bound to it rather than
        ' to this definition.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim datasource As DsEstudio = servicio.ConsultarEstudios(Me.IdEmpresa)

        ' Merge copies the schema and rows of TblEstudio into a table whose name matches the
        ' DataMember set next.
        Dim dataSourceLocal As DataTable = New DataTable("Table")
        dataSourceLocal.Merge(datasource.TblEstudio)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dataSourceLocal
    End Sub

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function ReporteEstudios() As String
        Return My.Resources.Idioma.ReporteEstudios
    End Function

    Public Shared Function IdEstudio() As String
        Return My.Resources.Idioma.IdEstudio
    End Function

    Public Shared Function IdEmpresaLabel() As String
        Return My.Resources.Idioma.IdEmpresa
    End Function

    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim srv As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DaoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = DaoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The company name comes from the first row of the first table returned for the licence
        ' query.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
