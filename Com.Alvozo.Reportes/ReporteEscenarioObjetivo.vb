' Telerik report that lists a company's objective scenarios for one scenario type. Setting
' IdEmpresa also writes the value into the "IdEmpresa" report parameter, while IdTipoEscenario is
' only stored. When the engine raises NeedDataSource, the handler queries the data access layer
' with both stored ids and binds the result. Both properties should therefore be set before the
' report is processed. Shared functions return localized captions and text built from company
' data.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports System.Data
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Partial Public Class ReporteEscenarioObjetivo
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' With no data source set, the engine raises NeedDataSource, so the data is loaded on each
        ' processing run.
        Me.DataSource = Nothing
    End Sub


    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is set before the field, so a failure here leaves _idEmpresa
            ' unchanged.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row is read, so an empty result throws instead of returning Nothing.
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    Private _idTipoEscenario As Integer
    Public Property IdTipoEscenario() As Integer
        Get
            Return _idTipoEscenario
        End Get
        Set(ByVal value As Integer)
            _idTipoEscenario = value
        End Set
    End Property

    Private Sub ReporteEscenarioObjetivo_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim daoEscenarioObjetivo As IDaoEscenarioObjetivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivo)
        Dim table As New DataTable("Table")
        ' Merge copies the schema and rows into a table named "Table", which matches the
        ' DataMember set below.
        table.Merge(daoEscenarioObjetivo.ConsultarEscenarioObjetivoPoridEmpresaAndidTipoEscenario(IdEmpresa, IdTipoEscenario).TblEscenarioObjetivo)
        processingReport.DataMember = "Table"
        processingReport.DataSource = table
    End Sub

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function ReporteEscenarioObjetivo() As String
        Return My.Resources.Idioma.ReporteEscenarioObjetivo
    End Function

    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function


    Public Shared Function ObjetivoControl() As String
        Return My.Resources.Idioma.Objetivo
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New DaoEmpresa
        Dim ds As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' The company name comes from the first row of the first table returned by
        ' LicenciaAdquirida, after a fixed product prefix and the localized license word.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function


End Class
