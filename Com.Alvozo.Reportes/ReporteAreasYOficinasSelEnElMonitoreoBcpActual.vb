' Builds a Telerik report of the areas and offices selected in the current monitoring for one
' company. When Telerik raises NeedDataSource, the handler asks the area-monitoring DAO for the
' dataset of the company in IdEmpresa and binds a copy of its first table to the processing
' report. Setting IdEmpresa also writes the report parameter of the same name, so it should be set
' before rendering. Shared functions return localized captions, the company name and a license
' line.
Option Strict Off
Option Explicit On

Partial Public Class ReporteAreasYOficinasSelEnElMonitoreoBcpActual
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Public Sub New()
        InitializeComponent()

        ' Leaving DataSource empty lets Telerik raise NeedDataSource, where the rows are bound.
        DataSource = Nothing
    End Sub

    Public Property IdEmpresa As Integer
        Set(ByVal value As Integer)
            ' The report parameter is written before the backing field, so the parameter and the
            ' property hold the same company.
            Call InicializarEmpresa(value)
            _idEmpresa = value
        End Set
        Get
            Return _idEmpresa
        End Get


    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa

    End Sub

    ''' <summary>
    ''' Reads only the first row of tblEmpresa, so an empty result for the company throws instead of
    ''' returning a name.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim objConfEmpresa As Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds2 As Alvozo.LogicaNegocio.DsEmpresa = CType(objConfEmpresa.CargarEmpresa(IdEmpresa), LogicaNegocio.DsEmpresa)
        Dim ds As Alvozo.LogicaNegocio.DsEmpresa.tblEmpresaDataTable = ds2.tblEmpresa

        Return ds.Item(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function ReporteAreasYOficinasSelEnElMonitoreoBcpActual() As String
        Return My.Resources.Idioma.ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual
    End Function

    ''' <summary>
    ''' Yields the value only when creadaPorUsuario is True; any other case gives an empty string.
    ''' </summary>
    Public Shared Function MostrarOficina(ByVal o As Object, ByVal creadaPorUsuario As Boolean) As String
        If (creadaPorUsuario = True) Then
            Return CType(o, String)
        End If

        Return ""
    End Function


    Private Sub ReporteAreasYOficinasSelEnElMonitoreoBcpActual_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim dao As Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoAreaMonitoreoBcp = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)

        ' The data is bound to the processing instance passed as sender.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dataBase As Alvozo.AccesoDatos.IDataBase = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Alvozo.AccesoDatos.IDataBase)
        Dim dataTable As New DataTable("Table")

        Dim ds As DataSet = dao.ReporteAreasYOficinasSelEnElMonitoreoBcpActual(Me.IdEmpresa)
        ' Merging copies the rows of the DAO's first table into the table named "Table", matching
        ' the DataMember set below.
        dataTable.Merge(ds.Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = dataTable


    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim objConExpediente As Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        Dim ds As DataSet
        ds = dao.LicenciaAdquirida(IdEmpresa)

        ' The company name comes from the first row's nombreEmpresa column, so no licence row
        ' means an exception.
        Return ("ControlRisk®, " + My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa"))

    End Function


End Class
