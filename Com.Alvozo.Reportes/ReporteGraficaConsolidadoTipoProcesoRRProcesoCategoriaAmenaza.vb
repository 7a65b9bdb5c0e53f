' Draws a horizontal bar chart that compares two percentages, porcentajePE and porcentajeRR, for
' each row the residual risk service returns. The caller sets DatosConsulta first. When Chart1
' asks for data, the report passes that dataset to the service and builds two series from the
' result, one bar of each per row. The first series is colored in bands by its value. Each row
' also adds one axis label made from the row's threat description.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting.XmlSerialization

Partial Public Class ReporteGraficaConsolidadoTipoProcesoRRProcesoCategoriaAmenaza
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Query parameters for the service. It is passed unchanged on each data request, so it must be
    ''' set before the report renders.
    ''' </summary>
    Private _datosConsulta As DsRiesgoAmenazaEstudio

    Public Property DatosConsulta() As DsRiesgoAmenazaEstudio
        Get
            Return _datosConsulta
        End Get
        Set(ByVal value As DsRiesgoAmenazaEstudio)
            _datosConsulta = value
        End Set
    End Property

    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenazas
    End Function


    Public Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Rebuilds the whole chart each time the data is requested. Both series and the axis labels
    ''' are added in the row order of TblRiesgoAmenazaEstudio, so bar k and label k belong to the
    ''' same row.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Dim series As ChartSeries
        Dim seriesItem As ChartSeriesItem
        Dim porc As Double

        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Left
        Chart1.Legend.Visible = False

        series = New ChartSeries()
        ' Clears series and axis items left from an earlier call, so a repeated data request does
        ' not append bars or labels twice.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        series.Type = ChartSeriesType.BarHorizontal
        series.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Bottom
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black

        series.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.InsideBase

        Dim servicio As IConsolidadoRiesgoResidual
        Dim ds As DsRiesgoAmenazaEstudio
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        ' The result comes back as a new dataset; its rows drive every bar and label below.
        ds = servicio.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoriaAndAmenaza(DatosConsulta)

        ' i indexes the item just added; it moves forward only when a color band matched.
        Dim i As Integer = 0
        Dim aux As String
        Dim j As Integer
        Dim nombre As String
        Dim palabras() As String
        Dim nombreEstrategia As String

        For Each fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds.TblRiesgoAmenazaEstudio
            seriesItem = series.AddItem(fila.porcentajePE)
            ' Bands for porcentajePE: under 40 is red, 40 to 79 is yellow, and 80 up to 100 is
            ' green. For example, 39.5 is red, 65 is yellow and 100 is green. A value of 100.01 or
            ' more matches no band and keeps the default fill.
            If (fila.porcentajePE < 40) Then
                series.Item(i).Appearance.FillStyle.MainColor = Color.Red
                series.Item(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            ElseIf (fila.porcentajePE > 39 And fila.porcentajePE < 80) Then
                series.Item(i).Appearance.FillStyle.MainColor = Color.Yellow
                series.Item(i).Appearance.FillStyle.SecondColor = Color.Gold
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            ElseIf (fila.porcentajePE > 79 And fila.porcentajePE < 100.01) Then
                series.Item(i).Appearance.FillStyle.MainColor = Color.LightGreen
                series.Item(i).Appearance.FillStyle.SecondColor = Color.Green
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            End If

            ' Builds a short label from at most the first four words. A word longer than four
            ' characters is cut to its first four, and shorter words are skipped. For example,
            ' "Falla de suministro eléctrico" becomes " Fall sumi eléc", with a leading space.
            nombreEstrategia = ""
            nombre = fila.descripcionAmenaza
            palabras = Split(nombre)

            For j = 0 To palabras.Length - 1
                If (palabras(j) <> "" AndAlso j < 4) Then
                    If (palabras(j).Count > 4) Then
                        aux = palabras(j).Remove(4)
                        nombreEstrategia = nombreEstrategia + " " + aux
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(nombreEstrategia)
        Next

        Chart1.Series.Add(series)

        ' Second series: one porcentajeRR bar per row, in a single fixed fill, placed beside the
        ' colored PE bar.
        series = New ChartSeries()
        series.Type = ChartSeriesType.BarHorizontal
        series.Appearance.FillStyle.MainColor = Color.Snow
        series.Appearance.FillStyle.SecondColor = Color.AliceBlue
        series.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Bottom
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black

        series.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.InsideBase

        For Each fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds.TblRiesgoAmenazaEstudio
            seriesItem = series.AddItem(fila.porcentajeRR)
        Next

        ' With autoscaling off, the axis shows the text items added above instead of generated
        ' values.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F
        ' Rotates and offsets the labels so the shortened names stay readable next to each bar.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(series)

    End Sub

End Class
