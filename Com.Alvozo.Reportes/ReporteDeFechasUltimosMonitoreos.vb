' Builds a Telerik report listing the latest risk-monitoring dates for one company. Setting
' IdEmpresa copies the id into the "IdEmpresa" report parameter and the backing field. When the
' engine raises NeedDataSource, the handler queries the monitoring DAO with that id and binds the
' rows to the processing report. Shared functions return localized captions, the company name and
' a license line.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Partial Public Class ReporteDeFechasUltimosMonitoreos
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' DataSource stays empty so the NeedDataSource event fires at render time.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written first, then the field, so both hold the same id
            ' after the set.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' Reads the first row of tblEmpresa, so an id with no company row fails here.
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Estudio
    End Function

    Public Shared Function FechaUltimoMonitoreo() As String
        Return My.Resources.IdiomaConsolidado.UltimoMonitoreo
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function TipoProceso() As String
        Return My.Resources.Idioma.TipoProceso
    End Function

    Public Shared Function ReporteFechasUltimosMonitoreos()
        Return My.Resources.IdiomaConsolidado.ReporteFechasUltimosMonitoreos
    End Function

    Private Sub ReporteDeFechasUltimosMonitoreos_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim daoMonitoreoRiesgo As IDaoMonitoreoRiesgos = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoMonitoreoRiesgos)

        ' The data is bound to this processing instance rather than to Me, which leaves the
        ' definition's DataSource empty.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim dt1 = New DataTable("Table")
        Dim dsmonitoreos As DsMonitoreo = daoMonitoreoRiesgo.ConsultarFechasUltimosMonitoreosDeRiesgoPorEmpresa(IdEmpresa)
        ' Merge copies TblMonitoreo's schema and rows into the new table named "Table", matching
        ' the DataMember set below.
        dt1.Merge(dsmonitoreos.TblMonitoreo)

        processingReport.DataMember = "Table"
        processingReport.DataSource = dt1

    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' Joins the fixed prefix, the localized license label, a space and nombreEmpresa from the
        ' first row of the first returned table.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
