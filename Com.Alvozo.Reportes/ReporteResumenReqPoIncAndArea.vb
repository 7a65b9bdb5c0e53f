' Builds a Telerik report that summarizes data by noncompliance reason and by area for one
' company. Setting IdEmpresa stores the id and also writes it into the "IdEmpresa" report
' parameter. When Telerik raises NeedDataSource, the handler reads that id, queries the area
' monitoring DAO and binds the result. Shared helpers return localized captions, the company name
' and a license line.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio


Partial Public Class ReporteResumenReqPoIncAndArea
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Public Sub New()
        InitializeComponent()
        ' With no DataSource set, Telerik raises NeedDataSource, so the handler below supplies all
        ' rows.
        Me.DataSource = Nothing
    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Set IdEmpresa before rendering, because the data handler reads it and otherwise gets
            ' the default 0.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Reads only the first row, so an id with no company row throws here.
        Dim nombreEmpresa As String = dsEmpresa.tblEmpresa(0).nombreEmpresa
        Return nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function ReporteGuiaDeCumplimientoDeReqDiligenciadaPorArea() As String
        Return My.Resources.Idioma.ReporteGuiaDeCumplimientoDeReqDiligenciadaPorArea
    End Function

    Private Sub ReporteResumenReqPoIncAndArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim daoAreaMonitoreoBCP As IDaoAreaMonitoreoBcp = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
        ' Merging into a table named "Table" makes the DataMember below match whatever name the
        ' DAO's table had.
        Dim dataTable = New DataTable("Table")
        dataTable.Merge(daoAreaMonitoreoBCP.ReporteResumenRepPorMotivosDeIncumplAndArea(Me.IdEmpresa).Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = dataTable

    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dtsLic As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' Takes row 0 of the first table, so a company with no license row throws.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dtsLic.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
