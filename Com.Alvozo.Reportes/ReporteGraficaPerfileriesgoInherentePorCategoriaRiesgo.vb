' Draws a stacked-bar chart of the number of threats in each risk category for the study held in
' IdEstudio. When the chart raises NeedDataSource, the handler styles one series and gets the
' per-category data from the stage-two risk service found through LocalizadorServicios. It then
' fills bars and X-axis labels from the same rows. IdEstudio must be set before rendering, because
' it is read only inside that handler.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports System.Drawing
Imports Telerik.Reporting.Charting


Partial Public Class ReporteGraficaPerfileriesgoInherentePorCategoriaRiesgo


#Region "Propiedades"
    ''' <summary>
    ''' Identificador del estudio
    ''' </summary>
    ''' <remarks>Se utiliza para filtrar los riesgos por estudio</remarks>
    Public Property IdEstudio As Integer
#End Region

#Region "Constructores"

    Public Sub New()
        InitializeComponent()

    End Sub

#End Region

#Region "Métodos y Funciones"

    ''' <summary>
    ''' Genera el mensaje "Número de amenazas"
    ''' </summary>
    ''' <returns>Cadena con mensaje</returns>
    Public Shared Function NumeroAmenazas() As [String]
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    ''' <summary>
    ''' Mensaje para el eje X
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

    ''' <summary>
    ''' Obtiene los datos asociados a la gráfica
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        Me.Chart1.Legend.Visible = false
        ' The series is built before the chart is cleared and is added only at the end, so the
        ' Series.Clear call below does not throw it away.
        Dim series1 As New ChartSeries()
        series1.Name = "Riesgos"
        series1.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar
        series1.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        series1.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        series1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        series1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        series1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
        Dim ds As LogicaNegocio.DsRiesgoAmenazaEstudio
        Dim sgr As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = _
            CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)
        ' If IdEstudio was never set, the query runs with its default of 0.
        ds = sgr.ConsultarRiesgoInherentePorCategoriaRiesgo(IdEstudio)
        ' Clearing the series and axis items first keeps a repeated NeedDataSource from piling old
        ' bars and labels onto the new ones.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        ' Bars and axis labels are added in matching order, so rows (category 3, 7 threats) and
        ' (category 5, 2 threats) give bars 7 and 2 labeled "3" and "5". An empty table leaves the
        ' chart with no bars.
        For Each row As LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds.TblRiesgoAmenazaEstudio
            series1.AddItem(row.TotalAmenazas)
            Chart1.PlotArea.XAxis.AddItem(CType(row.idCategoriaRiesgo, String))
        Next

        Chart1.PlotArea.XAxis.AutoScale = false
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        ' Automatic placement is turned off so that the fixed Y offset of 5 takes effect for the
        ' axis labels.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = false
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Chart1.PlotArea.XAxis.AutoScale = false
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Show
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(series1)

    End Sub
#End Region

End Class
