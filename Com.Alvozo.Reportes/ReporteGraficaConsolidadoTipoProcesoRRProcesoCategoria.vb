' Builds a Telerik chart report that compares two percentages for each category row: the
' existing-protection percentage, colored like a traffic light, and the residual-risk percentage.
' When the chart asks for data, the handler sends DatosConsulta to the consolidated residual-risk
' service. It then uses the returned rows, in their order, for both series and for the X-axis
' labels. The two shared functions return localized resource strings.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaConsolidadoTipoProcesoRRProcesoCategoria
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Query dataset that is passed unchanged to the consolidation service each time the chart
    ''' requests data.
    ''' </summary>
    Private _datosConsulta As DsRiesgoAmenazaEstudio

    Public Property DatosConsulta As DsRiesgoAmenazaEstudio
        Set(ByVal Value As DsRiesgoAmenazaEstudio)
            _datosConsulta = Value
        End Set
        Get
            Return _datosConsulta
        End Get
    End Property

    ''' <summary>
    ''' Reads the resource at call time, so the text follows the current UI culture.
    ''' </summary>
    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function


    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Clearing the series and the X axis first means each data request rebuilds the chart from
    ''' scratch, so items are not added twice.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart1.Legend.Visible = False

        Dim serie As New ChartSeries
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serie.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)
        Dim etiqueta As String
        Dim servicioConsolidado As ConsolidadoRiesgo.IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim datos As DsRiesgoAmenazaEstudio = servicioConsolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(DatosConsulta)

        ' Counts only the items that received a color, because it advances only when one of the
        ' three bands matches. It therefore equals the item index only while every value falls
        ' within a band.
        Dim contador_serie1 As Integer = 0


        For Each row_categoria As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datos.TblRiesgoAmenazaEstudio
            serie.AddItem(row_categoria.porcentajePE)
            ' Bands work out as below 40 red, 40 up to but not including 80 yellow, and 80 through
            ' 100.01 green. For example, 45 fails the first test and passes 39 < 45 < 80, so it is
            ' yellow. A value of 85 is green.
            If row_categoria.porcentajePE < 40 Then

                serie(contador_serie1).Appearance.FillStyle.MainColor = Color.Red
                serie(contador_serie1).Appearance.FillStyle.SecondColor = Color.DarkRed
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contador_serie1 += 1
            ElseIf 39 < row_categoria.porcentajePE And row_categoria.porcentajePE < 80 Then
                serie(contador_serie1).Appearance.FillStyle.MainColor = Color.Yellow
                serie(contador_serie1).Appearance.FillStyle.SecondColor = Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contador_serie1 += 1

            ElseIf 79 < row_categoria.porcentajePE And row_categoria.porcentajePE < 100.01 Then
                serie(contador_serie1).Appearance.FillStyle.MainColor = Color.LightGreen
                serie(contador_serie1).Appearance.FillStyle.SecondColor = Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contador_serie1 += 1
            End If
            ' Builds the label from the first four space-separated pieces, counting empty pieces
            ' left by double spaces. Each kept piece is cut to four characters, and pieces of four
            ' characters or fewer are dropped. For example, "Gestion de la seguridad" becomes "
            ' Gest segu", with a leading space.
            etiqueta = ""
            Dim arreglo() As String
            Dim cadena As String = row_categoria.descripcionCategoria
            arreglo = Split(cadena, " ")
            For i = 0 To arreglo.Length - 1
                If Not arreglo(i) = "" Then
                    If i < 4 Then
                        If arreglo(i).Count > 4 Then
                            Dim x As String = arreglo(i).Remove(4)
                            etiqueta = etiqueta + " " + x
                        End If
                    End If
                End If
            Next
            ' Adds one axis item per row, so each label lines up by position with the items of
            ' both series.
            Chart1.PlotArea.XAxis.AddItem(etiqueta)
        Next

        Chart1.Series.Add(serie)

        ' The second series uses fixed colors and the same row order, so each residual-risk bar
        ' sits beside its category's protection bar.
        serie = New ChartSeries

        serie.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        serie.Appearance.FillStyle.MainColor = Color.Snow
        serie.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)


        For Each row_categoria As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datos.TblRiesgoAmenazaEstudio
            serie.AddItem(row_categoria.porcentajeRR)
        Next

        ' Turning off auto scale makes the axis show the category labels added above instead of
        ' generated values. The labels are rotated to 290 degrees and placed at a fixed vertical
        ' offset of 20.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(serie)

    End Sub

End Class
