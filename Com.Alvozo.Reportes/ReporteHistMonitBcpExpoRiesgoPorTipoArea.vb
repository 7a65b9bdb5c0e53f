' Builds a report that charts the risk-exposure history of continuity monitoring for one area type
' and also binds that history as the report's own data. Setting IdEmpresa or IdTipoArea writes the
' value into the report parameter of the same name and keeps a private copy. Both data handlers
' read the IdTipoArea property, so it must be set before rendering. The chart handler and the
' report handler each fetch the same history separately. The shared functions return resource text
' or lookup results for use in report expressions.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Telerik.Reporting.Charting.Styles
Imports Telerik.Reporting.Charting

Partial Public Class ReporteHistMonitBcpExpoRiesgoPorTipoArea
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Private _idTipoArea As Integer

    Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field is stored, so a failed lookup of the
            ' "IdEmpresa" parameter leaves the old field value unchanged.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim ServicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = ServicioEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row is read; if no company row comes back, the indexer throws.
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Property IdTipoArea() As Integer
        Get
            Return _idTipoArea
        End Get
        Set(ByVal value As Integer)
            ' Same pattern as IdEmpresa: the parameter name must match one defined for the report.
            InicializarTipoArea(value)
            _idTipoArea = value
        End Set
    End Property
    Public Shared Function TipoArea() As String
        Return My.Resources.Idioma.TipoArea
    End Function
    Protected Sub InicializarTipoArea(ByVal IdTipoArea As Integer)
        Me.ReportParameters("IdTipoArea").Value = IdTipoArea
    End Sub
    Public Shared Function NombreTipoArea(ByVal IdTipoArea As Integer) As String
        Dim ServicioTipoArea As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim ds As DsTipoArea = ServicioTipoArea.ConsultarTipoDeAreaPorId(IdTipoArea)
        ' Takes the description from the first row only, so an empty result throws instead of
        ' returning a blank.
        Return ds.TblTipoArea(0).descripcionTipoArea
    End Function
    Public Shared Function ReporteHistoricoMonitoreoBcpPorTipoAreaExpoRiesgo() As String
        Return My.Resources.Idioma.ReporteHistoricoMonitoreoBcpPorTipoAreaExpoRiesgo
    End Function
    Public Shared Function Fecha() As String
        Return My.Resources.Idioma.Fecha
    End Function
    Public Shared Function Fecha(ByVal fechaMonitoreo As Date) As String
        ' The formatting follows the current culture, giving the full weekday name, a two-digit
        ' day, the full month name and a four-digit year.
        Return fechaMonitoreo.ToString("dddd dd MMMM yyyy")
    End Function
    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.ExpoRiesgo
    End Function
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.ExpoRiesgo
    End Function
    Public Shared Function Monitoreo() As String
        Return My.Resources.Idioma.Monitoreos
    End Function

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        ' The legend's position is set, but the next line hides the legend.
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        Me.Chart1.Legend.Visible = False

        Dim serieMonitoreo As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries
        ' Clearing the series and the axis labels first keeps repeated renders from piling up
        ' items or categories.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        'DATOS GENERALES
        serieMonitoreo.Name = My.Resources.Idioma.Monitoreos
        ' The series type is cast from a raw integer.
        serieMonitoreo.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        serieMonitoreo.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        serieMonitoreo.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        serieMonitoreo.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        'USO DE LOS MONITOREOS
        Dim monitoreo As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim ds As DsHistoricoMonitoreo = monitoreo.ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea(IdTipoArea)

        'DATOS Y AGRUPACION DE MONITOREOS
        For Each fila As DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In ds.TblHistoricoMonitoreo

            ' Each row adds one value and one axis label in the same order, so the nth bar lines
            ' up with the nth date label.
            serieMonitoreo.AddItem(Convert.ToDouble(fila.valorExpoRiesgo))
            ' In .NET format strings, "/" is replaced by the culture's date separator.
            Chart1.PlotArea.XAxis.AddItem(fila.fechaMonitoreo.ToString("dd/MM/yyyy"))

        Next

        'Agrupa los monitoreos de cada plan de continuidad
        Dim contar As Integer = 0

        ' arreglo and arreglo2 each hold nine colours, indexes 0 to 8, and the same index is used
        ' in both. This gives each bar a main colour and a second colour that belong together.
        Dim arreglo As System.Drawing.Color() = New System.Drawing.Color(8) {System.Drawing.Color.DarkCyan, System.Drawing.Color.Maroon, System.Drawing.Color.Purple, System.Drawing.Color.DarkRed, System.Drawing.Color.Khaki, System.Drawing.Color.DodgerBlue, System.Drawing.Color.DarkMagenta, System.Drawing.Color.MediumVioletRed, System.Drawing.Color.SeaGreen}
        Dim arreglo2 As System.Drawing.Color() = New System.Drawing.Color(8) {System.Drawing.Color.MediumAquamarine, System.Drawing.Color.Chocolate, System.Drawing.Color.MediumPurple, System.Drawing.Color.Red, System.Drawing.Color.FloralWhite, System.Drawing.Color.DeepSkyBlue, System.Drawing.Color.Orchid, System.Drawing.Color.MediumOrchid, System.Drawing.Color.LightSeaGreen}

        For Each serie As Telerik.Reporting.Charting.ChartSeriesItem In serieMonitoreo.Items

            'agrupar por color, si no colorea bien se repite de color
            If contar > 8 Then
                ' Wraps the index after the ninth item. For example, the tenth bar gets contar 9,
                ' which resets to 0, so it reuses DarkCyan and MediumAquamarine.
                contar = 0
            End If
            serie.Appearance.FillStyle.MainColor = arreglo(contar)
            serie.Appearance.FillStyle.SecondColor = arreglo2(contar)
            contar += 1
        Next

        ' Turning off auto-scaling makes the axis show the date labels added above instead of
        ' generated ones.
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.Series.Add(serieMonitoreo)
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True


    End Sub

    Private Sub ReporteHistMonitBcpExpoRiesgoPorTipoArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        'Cargar el DataSource
        Dim servicioMonitoreo As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dsHistorial As DsHistoricoMonitoreo = servicioMonitoreo.ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea(IdTipoArea)
        ' The handler receives the processing instance, and the data has to be set on that
        ' instance to affect the current render.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dt As DataTable = New DataTable("Table")
        ' Merge copies the typed table's schema and rows into a plain table. The table is named
        ' "Table" so that the DataMember set below can find it.
        dt.Merge(dsHistorial.TblHistoricoMonitoreo)

        processingReport.DataMember = "Table"
        processingReport.DataSource = dt
    End Sub
#Region "Informacion de Pie"
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New DaoEmpresa
        Dim data As DataSet = dao.LicenciaAdquirida(IdEmpresa)

        ' Joins a fixed prefix, the localized licence text and the company name from the first row
        ' of the first table returned by LicenciaAdquirida.
        Return ("ControlRisk®, " + My.Resources.Idioma.Licencia + " ") & data.Tables(0).Rows(0)("nombreEmpresa")

    End Function

#End Region
End Class
