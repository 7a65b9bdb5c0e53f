' Draws a bar chart with one bar per risk category, showing its total number of threats, for the
' company and macroprocess type set on the report. When the chart asks for data, the handler
' queries the residual-risk consolidation service, adds each row's total as a bar and a short
' label for the X axis, then styles the axis and attaches the series.
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting.Drawing


Partial Public Class ReporteGraficaTotalAmenazasTipoProcesoRRCategoria
    Inherits Telerik.Reporting.Report

    'Properties
    Public Property IdEmpresa() As Integer

    ''' <summary>
    ''' This and IdEmpresa are passed to the query in the data handler, so both must be set before
    ''' the chart requests its data.
    ''' </summary>
    Public Property IdTipoMacroproceso() As Integer

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function


    Sub New()
        ' This function is required by the Telerik Report Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Builds the series and the axis labels from scratch on every data request.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Styles.AlignedPositions)
        Chart1.Legend.Visible = False
        'inicializacion de columnas
        Dim serie1 As ChartSeries = New ChartSeries
        ' Clearing first stops a repeated data request from stacking duplicate bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()


        'serie 1
        serie1.Type = ChartSeriesType.Bar
        serie1.Appearance.FillStyle.MainColor = Color.LightBlue
        serie1.Appearance.FillStyle.SecondColor = Color.Blue
        serie1.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Styles.AlignedPositions)
        serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black

        serie1.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim CategoriasRiesgoDatos As LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual), LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual)
        Dim dsCategorias As DsCategoriaRiesgo = CategoriasRiesgoDatos.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(IdEmpresa, IdTipoMacroproceso)

        ' Each row adds one bar and one X-axis label in the same order, so the nth label names the
        ' nth bar.
        For Each row As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsCategorias.TblCategoriaRiesgo
            serie1.AddItem(row.TotalAmenazas)
            Dim etiqueta As String = ""
            Dim nombre As String = row.descripcionCategoria

            ' Only the first four words count, and only words longer than four characters, each
            ' cut to four; "Riesgo de Mercado Financiero" gives " Ries Merc Fina", while a name
            ' made only of short words gives an empty label.
            Dim divi() As String = Split(nombre, " ")
            Dim i As Integer

            For i = 0 To divi.Length - 1
                Dim cortado As String

                If divi(i) <> "" Then
                    If i < 4 Then
                        If divi(i).Count > 4 Then
                            cortado = divi(i).Remove(4)
                            etiqueta = etiqueta & " " & cortado
                        End If
                    End If
                End If
            Next

            Chart1.PlotArea.XAxis.AddItem(etiqueta)
        Next


        ' Turning AutoScale off makes the axis show the labels added in the loop.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Styles.AlignedPositions.None

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Styles.ChartAxisVisibility.True


        'nombres de cada categoria debe aparecer en el eje x

        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is attached only after all its items are in place.
        Me.Chart1.Series.Add(serie1)

    End Sub

End Class
