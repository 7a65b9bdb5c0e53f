' Builds a bar chart that compares, for each category row returned by a query, the
' existing-protection percentage with the residual-risk percentage. The caller assigns
' DatosConsulta, and when Chart1 requests data the handler sends it to the consolidated
' residual-risk service obtained from LocalizadorServicios. Both series are then filled from the
' same result rows in the same order. The first series is colored per bar by its porcentajePE band
' and the axis labels are abbreviated category descriptions, while the second holds porcentajeRR
' in one pale fill. PE and Categoria return localized resource text.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo

Partial Public Class ReporteGraficaConsolidadoTipoProcesoRRAreaCategoria
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Query parameters for the chart; read only when Chart1 raises NeedDataSource, so it must be
    ''' set before the report renders.
    ''' </summary>
    Dim _datosConsulta As DsRiesgoAmenazaEstudio

    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

    Public Property DatosConsulta() As DsRiesgoAmenazaEstudio
        Get
            Return _datosConsulta
        End Get
        Set(value As DsRiesgoAmenazaEstudio)
            _datosConsulta = value
        End Set
    End Property


    Public Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Series and x-axis items are cleared each time, so a repeated data request rebuilds the chart
    ''' instead of appending duplicate bars and labels.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        With Chart1.Legend
            .Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
            .Visible = False
        End With

        Dim series1 As New Telerik.Reporting.Charting.ChartSeries
        With Chart1
            .Series.Clear()
            .PlotArea.XAxis.Clear()
        End With


        series1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        series1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        series1.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
        series1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.BestFit

        Dim consolidadoDAO As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim datosTotales As DsRiesgoAmenazaEstudio = consolidadoDAO.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(DatosConsulta)
        Dim i As Integer
        Dim textoCategorias As String
        Dim textoCategoria As String
        Dim arrCategoria() As String
        Dim arreglo As String
        Dim j As Integer = 0

        ' Each row adds one bar and one x-axis label, keeping bar positions and labels in step.
        For Each item As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datosTotales.TblRiesgoAmenazaEstudio
            series1.AddItem(item.porcentajePE)


            ' Bands: under 40 is red, above 39 and under 80 is yellow, above 79 up to 100 is
            ' green; for example 39.5 is red and 79.5 is yellow.
            If item.porcentajePE < 40 Then
                series1(j).Appearance.FillStyle.MainColor = Drawing.Color.Red
                series1(j).Appearance.FillStyle.SecondColor = Drawing.Color.DarkRed
                series1.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                j = j + 1
            ElseIf 39 < item.porcentajePE And item.porcentajePE < 80 Then
                series1(j).Appearance.FillStyle.MainColor = Drawing.Color.Yellow
                series1(j).Appearance.FillStyle.SecondColor = Drawing.Color.Gold
                series1.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                j = j + 1
            ElseIf 79 < item.porcentajePE And item.porcentajePE < 100.01 Then
                series1(j).Appearance.FillStyle.MainColor = Drawing.Color.LightGreen
                series1(j).Appearance.FillStyle.SecondColor = Drawing.Color.Green
                series1.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                j = j + 1
            End If

            textoCategorias = ""

            textoCategoria = item.descripcionCategoria

            ' Splitting on single spaces yields empty entries for doubled spaces, which the check
            ' below skips.
            arrCategoria = Split(textoCategoria, " ")

            For i = 0 To arrCategoria.Length - 1
                If arrCategoria(i) <> "" Then
                    ' Only the first four split positions are considered, empty ones included.
                    ' Each word longer than four characters is cut to four and any shorter word is
                    ' dropped, so "Gestion de Seguridad Fisica" gives " Gest Segu Fisi".
                    If i < 4 Then
                        If arrCategoria(i).Count > 4 Then
                            arreglo = arrCategoria(i).Remove(4)
                            textoCategorias = textoCategorias & " " & arreglo
                        End If
                    End If
                End If
            Next

            ' The label is added even when empty, so every bar still gets an axis slot.
            Chart1.PlotArea.XAxis.AddItem(textoCategorias)



        Next


        Chart1.Series.Add(series1)


        ' The second series reads the same rows in the same order, so each residual-risk bar lines
        ' up with its protection bar and label.
        Dim series2 As New Telerik.Reporting.Charting.ChartSeries
        series2.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        series2.Appearance.FillStyle.MainColor = Drawing.Color.Snow
        series2.Appearance.FillStyle.SecondColor = Drawing.Color.AliceBlue
        series2.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        series2.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
        series2.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.BestFit
        For Each item As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datosTotales.TblRiesgoAmenazaEstudio
            series2.AddItem(item.porcentajeRR)

        Next

        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        ' Automatic positioning is turned off so the fixed Y offset and the rotated angle below
        ' take effect for the long category labels.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Show

        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

        Chart1.Series.Add(series2)

    End Sub

End Class
