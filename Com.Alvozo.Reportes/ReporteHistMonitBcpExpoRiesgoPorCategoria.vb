Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports System.Drawing.Imaging
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ReporteHistMonitBcpExpoRiesgoPorCategoria
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    '''  El Identificador de la empresa
    ''' </summary>

    Private _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is set before the field because the layout expressions read
            ' Parameters.IdEmpresa, not this property. Setting only the field would leave the
            ' company name and licence line without their id.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Inicialización de los parámetros
    ''' </summary>
    ''' <param name="IdEmpresa">El identificador de la empresa</param>
    ''' <remarks>Método que inicializa los parámetros del reporte</remarks>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The name must match the parameter declared in InitializeComponent.
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Método que regresa el nombre de la empresa
    ''' </summary>
    ''' <param name="IdEmpresa">El identificador de la empresa</param>
    ''' <returns>Regresa el nombre de la empresa seleccionada</returns>
    ''' <remarks>Nombre de la empresa</remarks>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim servicioC As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresas = DirectCast(servicioC.CargarEmpresa(IdEmpresa), DsEmpresa)
        ' Takes the first row without checking. An id that returns no company row makes this
        ' throw instead of giving an empty name.
        Return empresas.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' Método que regresa el texto "Página" en el idioma seleccionado
    ''' </summary>
    ''' <returns>Regresa el texto de página en el idioma seleccionado</returns>
    ''' <remarks>Pagina internacionalizada</remarks>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>
    ''' Nombre de la empresa
    ''' </summary>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Private _idCategoriaBcp As Integer
    ''' <summary>
    ''' El Identificador de la Categoria BCP
    ''' </summary>
    Public Property IdCategoriaBcp() As Integer
        Get
            Return _idCategoriaBcp
        End Get
        Set(ByVal value As Integer)
            ' Keeps Parameters.IdCategoriaBcp, read by the header expression, in step with the
            ' field, which both NeedDataSource handlers read. Setting only the report
            ' parameter from outside would leave the data queries on 0.
            InicializarCategoria(value)
            _idCategoriaBcp = value
        End Set
    End Property

    ''' <summary>
    ''' Texto "Categoria" en el idioma seleccionado
    ''' </summary>
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categoria
    End Function
    ''' <summary>
    ''' Inicialización de los parámetros
    ''' </summary>
    ''' <param name="IdCategoriaBcp">El identificador de la categoria que se evalua</param>
    ''' <remarks>Método que inicializa los parámetros del reporte</remarks>
    Protected Sub InicializarCategoria(ByVal IdCategoriaBcp As Integer)
        ' The name must match the parameter declared in InitializeComponent.
        ReportParameters("IdCategoriaBcp").Value = IdCategoriaBcp
    End Sub
    ''' <summary>
    ''' Método que regresa el nombre de la categoria
    ''' </summary>
    ''' <param name="IdCategoriaBcp">El identificador de la categoria</param>
    ''' <returns>Regresa la descripción de la categoria seleccionada</returns>
    ''' <remarks>Nombre de la categoria</remarks>
    Public Shared Function NombreCategoria(ByVal IdCategoriaBcp As Integer) As String
        Dim servicioPCN As BCP.IPlanContinuidadNegocio = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio), BCP.IPlanContinuidadNegocio)
        Dim categoriasBcp As DsCategoriaBcp = servicioPCN.ConsultarDatosCategoriaPorIdParaBcp(IdCategoriaBcp)
        ' Same as NombreEmpresaActual: a category id with no row makes this throw.
        Return categoriasBcp.TblCategoriaBcp(0).descripcionCategoria
    End Function


    ''' <summary>
    ''' Función que regresa el titulo del reporte
    ''' </summary>
    Public Shared Function ReporteHistoricoMonitoreoBcpPorCategoriaExpoRiesgo() As String
        Return My.Resources.Idioma.ReporteHistoricoMonitoreoBcpPorCategoriaExpoRiesgo
    End Function
    ''' <summary>
    ''' Función que regresa el texto "Fecha" en el idioma seleccionado
    ''' </summary>
    Public Shared Function Fecha() As String
        Return My.Resources.Idioma.Fecha
    End Function
    Public Shared Function Fecha(ByVal fechaMonitoreo As DateTime) As String
        ' Used by the detail rows, while the overload without a parameter gives the column
        ' header. Day and month names follow the current culture.
        Return fechaMonitoreo.ToString("dddd dd MMMM yyyy")
    End Function

    ''' <summary>
    ''' Función que regresa el texto "Expo Riesgo"
    ''' </summary>
    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.ExpoRiesgo
    End Function
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.ExpoRiesgo
    End Function

    ''' <summary>
    ''' Función que regresa el texto "Monitoreos"
    ''' </summary>
    Public Shared Function Monitoreo() As String
        Return My.Resources.Idioma.Monitoreos
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Center
        Chart1.Legend.Visible = False

        Dim monitoreo As New ChartSeries
        ' Clearing first keeps a repeated NeedDataSource from stacking a second series and
        ' duplicate axis labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        monitoreo.Name = My.Resources.Idioma.Monitoreos
        monitoreo.Type = Telerik.Reporting.Charting.ChartSeriesType.Point
        monitoreo.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Left
        monitoreo.Appearance.TextAppearance.TextProperties.Color = Color.Black
        monitoreo.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside


        Dim categoriamonitoreo As AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoCategoriaMonitoreo), AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo)
        ' The same history is read again for the detail rows in the report's own
        ' NeedDataSource.
        Dim monitoreos As DsHistoricoMonitoreo = categoriamonitoreo.ConsultarHistoricoMonitoreosExpoRiesgoPorCategoria(IdCategoriaBcp)
        For Each item As DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In monitoreos.TblHistoricoMonitoreo
            monitoreo.AddItem(Convert.ToDouble(item.valorExpoRiesgo))
            ' One label per value, matched to the series items by position, so both must be
            ' added in the same loop.
            Chart1.PlotArea.XAxis.AddItem(item.fechaMonitoreo.ToString("dd/MM/yyyy"))
        Next

        Dim i As Integer = 0
        Dim defaultRandomColors As Color() = New Color() {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim defaultgradienRandomColors As Color() = New Color() {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}
        For Each si As ChartSeriesItem In monitoreo.Items
            ' Colours cycle through the nine entries, so the tenth point takes the first
            ' colour again. Both arrays must keep the same length, nine.
            If i > 8 Then
                i = 0
            End If
            si.Appearance.FillStyle.MainColor = defaultRandomColors(i)
            si.Appearance.FillStyle.SecondColor = defaultgradienRandomColors(i)
            i = i + 1
        Next

        ' Turned off so the axis shows the date labels added above instead of generated
        ' numbers.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.Series.Add(monitoreo)
        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True
    End Sub

    Private Sub ReporteHistMonitBcpExpoRiesgoPorCategoria_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource

        Dim servicioCategoriaMonitoreo As AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoCategoriaMonitoreo), AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo)
        Dim dsHistoricoMonitoreo As DsHistoricoMonitoreo = servicioCategoriaMonitoreo.ConsultarHistoricoMonitoreosExpoRiesgoPorCategoria(IdCategoriaBcp)
        ' The data is bound to the processing instance passed as sender, not to this
        ' definition.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dt As New DataTable("Table")
        dt.Merge(dsHistoricoMonitoreo.TblHistoricoMonitoreo)

        ' Must equal the name given to the DataTable above.
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

    End Sub
    ''' <summary>
    ''' Función que regresa el texto de la licencia con el nombre de la empresa
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioC As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim daoEmpresa As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim empresa As DataSet = DirectCast(daoEmpresa.LicenciaAdquirida(IdEmpresa), DataSet)
        ' Yields "ControlRisk®, " plus the localized licence text, a space and the company
        ' name from the first row. It throws when the licence query returns no row.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & empresa.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
