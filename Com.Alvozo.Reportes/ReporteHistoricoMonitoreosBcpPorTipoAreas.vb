' Builds a Telerik report of the monitoring history for one area type, shown both as the report's
' data rows and as a two-line chart. Setting IdEmpresa or IdTipoArea copies the value into the
' report parameter of the same name before storing it in the backing field. The report's
' NeedDataSource and the chart's NeedDataSource each query the history separately through the
' service locator using IdTipoArea, so that property must be set before rendering. Shared
' functions supply localized captions from resources and name lookups by id for the report's
' header and labels.
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.AccesoDatosImpl.BCP
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports System.Drawing
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Partial Public Class ReporteHistoricoMonitoreosBcpPorTipoAreas
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    ''' <summary>
    ''' The setter writes the report parameter first and then the field, so the getter and the
    ''' parameter hold the same value after any assignment.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Resolves the company service, loads the company by id and returns the name from the first
    ''' row; an empty table makes the index 0 lookup throw instead of returning text.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresaNegocio As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresaNegocio.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.idioma.NombreEmpresaShort
    End Function

    Private _idTipoArea As Integer
    ''' <summary>
    ''' Holds the area type that both data queries filter by; the setter also mirrors it into the
    ''' IdTipoArea report parameter.
    ''' </summary>
    Public Property IdTipoArea() As Integer
        Get
            Return Me._idTipoArea
        End Get
        Set(ByVal value As Integer)
            InicializarTipoArea(value)
            Me._idTipoArea = value
        End Set
    End Property

    Public Shared Function TipoArea() As String
        Return My.Resources.idioma.TipoArea
    End Function

    Protected Sub InicializarTipoArea(ByVal IdTipoArea As Integer)
        ReportParameters("IdTipoArea").Value = IdTipoArea
    End Sub


    ''' <summary>
    ''' Returns the description from the first row of the area type lookup, so an unknown id with no
    ''' rows throws rather than returning an empty name.
    ''' </summary>
    Public Shared Function NombreTipoArea(ByVal IdTipoArea As Integer) As String
        Dim planContinuidadNegocio As IPlanContinuidadNegocio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio), IPlanContinuidadNegocio)
        Dim dsTipoArea As DsTipoArea = planContinuidadNegocio.ConsultarTipoDeAreaPorId(IdTipoArea)
        Return dsTipoArea.TblTipoArea(0).descripcionTipoArea
    End Function

    Public Shared Function ReporteHistoricoMonitoreoBcpPorTipoArea() As String
        Return My.Resources.idioma.ReporteHistoricoMonitoreoBcpPorTipoArea
    End Function
    Public Shared Function Fecha() As String
        Return My.Resources.idioma.Fecha
    End Function
    ''' <summary>
    ''' Day and month names in this pattern come from the current culture, while the day keeps two
    ''' digits and the year four.
    ''' </summary>
    Public Shared Function Fecha(ByVal fechaMonitoreo As DateTime) As String
        Return fechaMonitoreo.ToString("dddd dd MMMM yyyy")
    End Function

    Public Shared Function PorcentajePE() As String
        Return My.Resources.idioma.PorcentajePE
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.idioma.PorcentajeRR
    End Function
    Public Shared Function CumplPE() As String
        Return My.Resources.idioma.PorcCumplimientoReq
    End Function
    Public Shared Function Monitoreo() As String
        Return My.Resources.idioma.Monitoreos
    End Function

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    
    ''' <summary>
    ''' Rebuilds the chart on every data request: one line for existing protection and one for
    ''' residual risk, both fed from the same history rows.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False
        Dim serie As New ChartSeries

        ' Clearing series and axis items first keeps a repeated data request from appending a
        ' second copy of every point and date label.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        'PROTECCIÓN EXISTENTE
        serie.Name = My.Resources.idioma.Monitoreos
        serie.Type = ChartSeriesType.Line
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim monitoreoBcpNegocio As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsHistoricoMonitoreo As DsHistoricoMonitoreo = monitoreoBcpNegocio.ConsultarHistoricoMonitoreosPorTipoArea(Me.IdTipoArea)
        ' Each row adds one point, whose value and label are both the protection figure, and one
        ' X-axis date item, so axis item n lines up with point n in row order.
        For Each dr As DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In dsHistoricoMonitoreo.TblHistoricoMonitoreo
            serie.AddItem(Convert.ToDouble(dr.proteccionExistenteMonitoreo), dr.proteccionExistenteMonitoreo)
            Me.Chart1.PlotArea.XAxis.AddItem(dr.fechaMonitoreo.ToString("dd/MM/yyyy"))
        Next

        'RIESGO RESIDUAL
        Dim serie2 As New ChartSeries
        serie2.Name = My.Resources.idioma.RiesgoResidual
        serie2.Type = ChartSeriesType.Line
        serie2.Appearance.FillStyle.MainColor = Color.Red
        serie2.Appearance.FillStyle.SecondColor = Color.DarkRed
        serie2.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The second pass walks the same rows in the same order, so each residual risk point sits
        ' over the date item added for that row above.
        For Each dr As DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In dsHistoricoMonitoreo.TblHistoricoMonitoreo
            serie2.AddItem(Convert.ToDouble(dr.riesgoResidualMonitoreo), dr.riesgoResidualMonitoreo)
        Next

        ' Turning off auto scaling makes the axis use the date items added above rather than
        ' generated numeric steps.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.Series.Add(serie)
        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True
        Chart1.Series.Add(serie2)
    End Sub

    Private Sub ReporteHistoricoMonitoreosBcpPorTipoAreas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        ' The sender is the processing instance being rendered, so the data source is bound to
        ' this run rather than to the report definition.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim monitoreoBcpNegocio As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsHistoricoMonitoreo As DsHistoricoMonitoreo = monitoreoBcpNegocio.ConsultarHistoricoMonitoreosPorTipoArea(Me.IdTipoArea)
        ' Merging into a plain table named Table lets DataMember pick it by that name; the two
        ' must stay equal or the report finds no member.
        Dim tabla As DataTable = New DataTable("Table")
        tabla.Merge(dsHistoricoMonitoreo.TblHistoricoMonitoreo)
        processingReport.DataMember = "Table"
        processingReport.DataSource = tabla
    End Sub


    ''' <summary>
    ''' Reads the licensed company name from the first row of the first table returned by DaoEmpresa
    ''' and prefixes it with the fixed product text and the localized license word.
    ''' </summary>
    Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresaNegocio As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim daoEmpresa As New DaoEmpresa
        Dim dsEmpresa As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.idioma.Licencia & " " & dsEmpresa.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
