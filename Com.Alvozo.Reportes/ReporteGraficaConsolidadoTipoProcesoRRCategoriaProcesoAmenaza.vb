' Builds a bar chart for a report from residual-risk data, one axis label per threat. When the
' chart asks for data, the handler passes the DatosConsulta property to the residual-risk
' consolidation service, which it gets from the service locator. It then fills two bar series from
' the returned rows: the existing-protection percentage, colored by band, and the residual-risk
' percentage in fixed colors. Both series and the axis labels walk the same table in the same
' order, so the bars of each row line up under one label.
Imports System
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing

Partial Public Class ReporteGraficaConsolidadoTipoProcesoRRCategoriaProcesoAmenaza
    Inherits Telerik.Reporting.Report

    Private _datosConsulta As Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio
    ''' <summary>
    ''' Set this property before the chart renders, because the handler passes it unchanged as the
    ''' service's query argument.
    ''' </summary>
    Public Property DatosConsulta() As Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio
        Get
            Return _datosConsulta
        End Get
        Set(value As Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio)
            _datosConsulta = value
        End Set
    End Property
    '============================================================================
    'funciones usadas para establecer campos dinamicos para el encabezado 
    'y el detalle del reporte
    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenazas
    End Function
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.BottomRight
        Chart1.Legend.Visible = False

        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        ' The series and axis items are cleared first so that a repeated data request does not
        ' append a second copy of the bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serie.Type = ChartSeriesType.Bar
        serie.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Bottom
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.End

        Dim riesgoProcesoServicio As IConsolidadoRiesgoResidual = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim riesgoAmenazaLlena As LogicaNegocio.DsRiesgoAmenazaEstudio = riesgoProcesoServicio.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProcesoAndAmenaza(DatosConsulta)
        Dim i As Integer
        Dim j As Integer
        i = 0
        Dim linea As String
        Dim palabra As String
        Dim PalabraTemp As String
        Dim ArrayPalabra() As String
        Dim riesgoAmenazaPE As LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow
        For Each riesgoAmenazaPE In riesgoAmenazaLlena.TblRiesgoAmenazaEstudio
            ' The counter i advances only when one of the three bands matches, so it tracks the
            ' index of the item just added. For example, 39.5 is red because the first test wins,
            ' 79.5 is yellow, and 85 is green.
            serie.AddItem(riesgoAmenazaPE.porcentajePE)
            If riesgoAmenazaPE.porcentajePE < 40 Then
                serie(i).Appearance.FillStyle.MainColor = Color.Red
                serie(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i += 1
            ElseIf 39 < riesgoAmenazaPE.porcentajePE And riesgoAmenazaPE.porcentajePE < 80 Then
                serie(i).Appearance.FillStyle.MainColor = Color.Yellow
                serie(i).Appearance.FillStyle.SecondColor = Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i += 1
            ElseIf 79 < riesgoAmenazaPE.porcentajePE And riesgoAmenazaPE.porcentajePE < 100.01 Then
                serie(i).Appearance.FillStyle.MainColor = Color.LightGreen
                serie(i).Appearance.FillStyle.SecondColor = Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i += 1
            End If

            ' The axis label keeps only the first four characters of each word longer than four
            ' characters, looking only at the first four split positions. "Falla del suministro
            ' eléctrico general" gives " Fall sumi eléc": "del" is dropped and "general" falls
            ' beyond position 3. Empty entries from repeated spaces still use up positions, and
            ' the result starts with a space.
            linea = ""
            palabra = riesgoAmenazaPE.descripcionAmenaza
            ArrayPalabra = Split(palabra, " ")
            For j = 0 To ArrayPalabra.Length - 1
                If ArrayPalabra(j) <> "" Then
                    If j < 4 Then
                        If ArrayPalabra(j).Count > 4 Then
                            PalabraTemp = ArrayPalabra(j).Remove(4)
                            linea = linea & " " & PalabraTemp
                        End If
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(linea)
        Next
        Chart1.Series.Add(serie)

        ' The second series reuses the variable with uniform colors. It shows porcentajeRR in the
        ' same row order, so each value pairs with the label added above.
        serie = New Telerik.Reporting.Charting.ChartSeries
        serie.Type = ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = Color.Snow
        serie.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Bottom
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.End

        Dim riesgoAmenazaRR As LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow
        For Each riesgoAmenazaRR In riesgoAmenazaLlena.TblRiesgoAmenazaEstudio
            serie.AddItem(riesgoAmenazaRR.porcentajeRR)
        Next
        ' Auto positioning is turned off so that the fixed Y offset and the 290 degree rotation
        ' take effect on the abbreviated labels.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(serie)

    End Sub

End Class
