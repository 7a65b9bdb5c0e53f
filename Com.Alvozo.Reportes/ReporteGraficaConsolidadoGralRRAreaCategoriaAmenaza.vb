' Builds a Telerik bar chart that compares two percentages for each threat row returned by the
' residual-risk consolidation service: existing protection and residual risk. The three filter
' properties must be set before the chart raises NeedDataSource. The handler then fetches the
' dataset through the service locator. It builds a colour-banded first series with one x-axis
' label per row, then a uniformly coloured second series from the same rows. Both passes walk the
' table in the same order, so each label lines up with its pair of bars.
Imports Com.Alvozo.LogicaNegocio
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting.Styles


Partial Public Class ReporteGraficaConsolidadoGralRRAreaCategoriaAmenaza
    Inherits Report

    ''' <summary>
    ''' These three filters are passed unchanged, in this order, to the consolidation query.
    ''' </summary>
    Public Property IdEmpresa As Integer

    Public Property IdArea As Integer

    Public Property IdCategoriaRiesgo As Integer

    ''' <summary>
    ''' Returns the localized resource text; being Shared, it needs no report instance.
    ''' </summary>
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
    ''' Series and x-axis items are cleared before anything is added, so a repeated call rebuilds
    ''' the chart instead of appending duplicates.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Me.Chart1.Legend.Visible = False
        Dim series As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries()
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        series.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.InsideBase
        series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        ' Only word positions 0 to 3 of a threat description can contribute to its axis label.
        Const LARGO_UNO_ITEMS_AMENAZAS As Integer = 4
        ' Starts at 0 and advances only when a colour band matches, so it points at the bar just
        ' added.
        Dim conteoAmenazas As Integer


        Dim objLogicaNegocioRRAreaCategoriaAmenaza As ConsolidadoRiesgo.IConsolidadoRiesgoResidual =
           LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim dsRiesgoEstudio As DsRiesgoAmenazaEstudio =
           objLogicaNegocioRRAreaCategoriaAmenaza.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoriaAndAmenaza(IdEmpresa, IdArea, IdCategoriaRiesgo)

        For Each estudio As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsRiesgoEstudio.TblRiesgoAmenazaEstudio

            series.AddItem(estudio.porcentajePE)

            'asignando colores a las etiquetas de series
            If estudio.porcentajePE < 40 Then
                series(conteoAmenazas).Appearance.FillStyle.MainColor = Color.Red
                series(conteoAmenazas).Appearance.FillStyle.SecondColor = Color.DarkRed
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                conteoAmenazas = conteoAmenazas + 1
            ElseIf (estudio.porcentajePE > 39 And estudio.porcentajePE < 80) Then
                series(conteoAmenazas).Appearance.FillStyle.MainColor = Color.Yellow
                series(conteoAmenazas).Appearance.FillStyle.SecondColor = Color.Gold
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                conteoAmenazas = conteoAmenazas + 1
            ElseIf (estudio.porcentajePE > 79 And estudio.porcentajePE < 100.01) Then
                series(conteoAmenazas).Appearance.FillStyle.MainColor = Color.LightGreen
                series(conteoAmenazas).Appearance.FillStyle.SecondColor = Color.Green
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                conteoAmenazas = conteoAmenazas + 1
            End If

            ' The label keeps only words longer than four characters, cut to their first four and
            ' each prefixed by a space. For example, "Robo de equipos informaticos" gives " equi
            ' info".
            Dim categoria As String = ""
            Dim textoEntero As String = estudio.descripcionAmenaza
            Dim arrayText As String() = Split(textoEntero, " ")

            For contador1 As Integer = 0 To arrayText.Length - 1
                ' Empty tokens from repeated spaces are skipped but still use up one of the four
                ' positions.
                If Not arrayText(contador1) = "" Then
                    If contador1 < LARGO_UNO_ITEMS_AMENAZAS Then
                        If arrayText(contador1).Count > 4 Then
                            Dim parteTexto = arrayText(contador1).Remove(4)
                            categoria = categoria + " " + parteTexto
                        End If
                    End If
                End If
            Next

            ' Axis items are added in row order, matching the bars of both series.
            Me.Chart1.PlotArea.XAxis.AddItem(categoria)


        Next

        Me.Chart1.Series.Add(series)


        ' The first series is already attached to the chart, so the variable can be reused for the
        ' residual-risk series.
        series = New Telerik.Reporting.Charting.ChartSeries()
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        series.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        series.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue

        series.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.InsideBase
        series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        For Each estudio As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsRiesgoEstudio.TblRiesgoAmenazaEstudio
            series.AddItem(estudio.porcentajeRR)
        Next

        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition =
            Telerik.Reporting.Charting.Styles.AlignedPositions.TopLeft

        ' Automatic positioning is turned off, so the fixed Y offset and the 290 degree rotation
        ' below set where the labels sit.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0!

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0!
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.ShowBasic
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color =
            System.Drawing.Color.Black

        Me.Chart1.Series.Add(series)

    End Sub

End Class
