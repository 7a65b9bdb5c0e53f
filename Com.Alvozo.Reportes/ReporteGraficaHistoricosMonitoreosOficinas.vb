' Draws a chart of historical monitoring records for one office. The four Integer properties store
' the filter values, and each setter also copies its value into the report parameter of the same
' name. When the chart requests data, its handler passes those four values to the data-access
' service. It then builds one series from protection values, coloured by level, and a second
' series from residual-risk values, and labels the x-axis with each record's date. The handler
' reads the properties at that point, so they must be set before the report renders.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Partial Public Class ReporteGraficaHistoricosMonitoreosOficinas
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Each backing field holds the same value its setter wrote to the report parameter of that
    ''' name.
    ''' </summary>
    Private _IdOficina As Integer
    Private _TipoMonitoreo As Integer
    Private _IdEmpresa As Integer
    Private _IdEstudio As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The setter writes the report parameter first and the field second, so if the parameter write
    ''' throws, the field keeps its old value. The other three properties follow the same pattern.
    ''' </summary>
    Public Property IdOficina() As Integer
        Get
            Return _IdOficina
        End Get
        Set(ByVal value As Integer)
            InicializarIdOficina(value)
            _IdOficina = value
        End Set
    End Property
    Protected Sub InicializarIdOficina(ByVal IdOficina As Integer)
        ReportParameters("IdOficina").Value = IdOficina
    End Sub
    Public Property TipoMonitoreo() As Integer
        Get
            Return _TipoMonitoreo
        End Get
        Set(ByVal value As Integer)
            InicializarTipoMonitoreo(value)
            _TipoMonitoreo = value
        End Set
    End Property
    Protected Sub InicializarTipoMonitoreo(ByVal TipoMonitoreo As Integer)
        ReportParameters("TipoMonitoreo").Value = TipoMonitoreo
    End Sub
    Public Property IdEmpresa() As Integer
        Get
            Return _IdEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _IdEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Property IdEstudio() As Integer
        Get
            Return _IdEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _IdEstudio = value
        End Set
    End Property
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Both functions return strings from the Idioma resources, so their text comes from resource
    ''' lookup rather than from code.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function
    Public Shared Function Monitoreo() As String
        Return My.Resources.Idioma.Monitoreos
    End Function

    ''' <summary>
    ''' Series and x-axis items are cleared first, so each data request rebuilds the chart without
    ''' stacking duplicates from an earlier request.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False
        ' The first series gets one item per row, and each item uses proteccionExistenteMonitoreo
        ' as both its value and its label.
        Dim chartSeries As New Telerik.Reporting.Charting.ChartSeries
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        chartSeries.Name = My.Resources.Idioma.Monitoreos
        chartSeries.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        chartSeries.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
        CType(chartSeries.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel).LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        Dim dao As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        Dim dt As New DataTable("Table")
        ' Only the first table of the returned DataSet is copied into the local table. The
        ' arguments go in this order: company, study, office, monitoring type.
        dt.Merge(dao.ReporteHistoricoMonitoreosPorOficinas(IdEmpresa, IdEstudio, IdOficina, TipoMonitoreo).Tables(0))
        ' itemCount starts at 0 and advances only inside the four colour cases. It therefore
        ' indexes the item just added only while every earlier row had one of those colour names.
        Dim itemCount As Integer
        For Each row1 As DataRow In dt.Rows

            chartSeries.AddItem(row1("proteccionExistenteMonitoreo"), row1("proteccionExistenteMonitoreo"))
            ' Each row adds exactly one day/month/year label, so label i lines up with item i of
            ' both series.
            Dim fecha As Date = row1("fechaMonitoreo")
            Chart1.PlotArea.XAxis.AddItem(fecha.ToString("dd/MM/yyyy"))
            ' colorNivel sets the item's main and second fill colours. Any other value leaves that
            ' item's fill untouched.
            Select Case row1("colorNivel")
                Case "amarillo"
                    chartSeries(itemCount).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                    chartSeries(itemCount).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                    chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    itemCount += 1
                Case "naranja"
                    chartSeries(itemCount).Appearance.FillStyle.MainColor = System.Drawing.Color.Orange
                    chartSeries(itemCount).Appearance.FillStyle.SecondColor = System.Drawing.Color.OrangeRed
                    chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    itemCount += 1
                Case "verde"
                    chartSeries(itemCount).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                    chartSeries(itemCount).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                    chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    itemCount += 1
                Case "rojo"
                    chartSeries(itemCount).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                    chartSeries(itemCount).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                    chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    itemCount += 1
            End Select

        Next

        ' The second series is built from the same rows in the same order, so its items match the
        ' date labels. Its fill applies to the whole series, not to each item.
        Dim chartSeriesPie As New Telerik.Reporting.Charting.ChartSeries

        chartSeriesPie.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        chartSeriesPie.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        chartSeriesPie.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue

        chartSeriesPie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        chartSeriesPie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        CType(chartSeriesPie.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel).LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        For Each row1 As DataRow In dt.Rows

            chartSeriesPie.AddItem(row1("riesgoResidualMonitoreo"), row1("riesgoResidualMonitoreo"))

        Next
        ' Automatic scaling is off so that the axis shows the date labels added above. Both series
        ' are added only after they are filled.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.Series.Add(chartSeries)
        Chart1.PlotArea.XAxis.Visible = CType(1, Telerik.Reporting.Charting.Styles.ChartAxisVisibility)
        Chart1.Series.Add(chartSeriesPie)
    End Sub

End Class
