' Builds a bar chart of inherent risk per category when the report asks the chart for data. It
' queries the inherent-risk service for the report's area and company, and also filters by process
' type when one is set. Each returned category row adds one bar, coloured by its risk level, and
' one short x-axis label built from its description. The series is attached to the chart only
' after every bar and label exists.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting.Charting

Partial Public Class ReporteGraficaConsolidadoGeneralRIPorAreasYCategorias
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        'Ocultar la legenda
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart1.Legend.Visible = False

        Dim serie As New ChartSeries()

        'Limpiamos los elementos de iniciales de las gráficas
        Chart1.Series.Clear()
        ' Clearing both series and axis items keeps bars and labels from piling up if the chart
        ' asks for data again.
        Chart1.PlotArea.XAxis.Clear()

        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar100
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
        'obtenemos los datos
        Dim iConsolidadoRIReporte As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsCategorias As DsCategoriaRiesgo

        ' A process type of zero means no filter, so the general query uses only area and company.
        If Me.IdTipoProceso <> 0 Then

            dsCategorias = iConsolidadoRIReporte.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria(Me.IdArea, Me.IdTipoProceso, Me.IdEmpresa)
        Else
            dsCategorias = iConsolidadoRIReporte.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(Me.IdArea, Me.IdEmpresa)
        End If

        Dim nameCategoria As String
        Dim row As Integer = 0

        ' Each row adds one bar and one axis label in the same order. row advances once per row,
        ' whatever its colour, so it stays in step with the bars.
        For Each categoria As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsCategorias.TblCategoriaRiesgo.Rows
            serie.AddItem(categoria.valorRiesgoInherente)
            ' The colour level must match "rojo", "amarillo" or "verde" exactly, including case.
            ' Any other value keeps the default fill.
            If categoria.colorNivel = "rojo" Then
                serie.Item(row).Appearance.FillStyle.MainColor = Color.Red
                serie.Item(row).Appearance.FillStyle.SecondColor = Color.DarkRed
                ' This sets the text colour for the whole series, not just this bar, and repeats
                ' the setting made before the loop.
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                row += 1
            ElseIf categoria.colorNivel = "amarillo" Then
                serie.Item(row).Appearance.FillStyle.MainColor = Color.Yellow
                serie.Item(row).Appearance.FillStyle.SecondColor = Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                row += 1
            ElseIf categoria.colorNivel = "verde" Then
                serie.Item(row).Appearance.FillStyle.MainColor = Color.LightGreen
                serie.Item(row).Appearance.FillStyle.SecondColor = Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                row += 1
            Else
                row += 1
            End If


            ' The label keeps only the first four split positions. Within those, only words longer
            ' than four characters count, and each is cut to four letters with a leading space.
            ' For example, "Riesgo de Mercado y Liquidez" gives " Ries Merc", since "de" and "y"
            ' are too short and "Liquidez" is fifth. Empty entries from double spaces use up
            ' positions too, and a description with no qualifying word gives an empty label.
            nameCategoria = ""
            Dim descripcionCategoria As String = categoria.descripcionCategoria
            Dim words() As String = Split(descripcionCategoria, " ")
            Dim nLetras As String
            For i As Integer = 0 To words.Length - 1
                If words(i) <> "" Then
                    If i < 4 Then
                        If words(i).Count > 4 Then
                            nLetras = words(i).Remove(4)
                            nameCategoria = nameCategoria + " " + nLetras
                        End If
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(nameCategoria)
        Next

        ' With autoscale off, the axis shows the category labels added in the loop instead of
        ' generated values.
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Labels are placed by hand 20 units down and turned to 290 degrees so that long labels
        ' slant.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Visible = Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(serie)
    End Sub
End Class
