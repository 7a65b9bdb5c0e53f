' Builds this report's bar chart when Chart1 asks for data. The query criteria in DatosConsulta go
' to the consolidated residual-risk service, and the returned table is read twice in the same row
' order. The first pass adds one colour-coded bar per row for porcentajePE and an abbreviated
' study name on the X axis. The second pass adds a plain series for porcentajeRR. DatosConsulta
' must be set before the chart renders, because the handler passes it straight to the service.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Partial Public Class ReporteGraficaConsolidadoTipoProcesoRRCategoriaProceso
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Query criteria sent to the service; the report only stores it and forwards it.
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

    ''' <summary>
    ''' PE and Proceso return localized captions from the resource file.
    ''' </summary>
    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Procesos
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        Chart1.Legend.Visible = False
        Dim serieBarra As New Telerik.Reporting.Charting.ChartSeries
        ' Clears old series and axis items, so a repeated NeedDataSource call starts from an empty
        ' chart.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serieBarra.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar


        serieBarra.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom

        serieBarra.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieBarra.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.inside


        Dim servicio As ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim daset As DsRiesgoAmenazaEstudio = servicio.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso(DatosConsulta)

        Dim nombreConc As String = ""
        Dim nombretbl As String
        Dim nombreConQ As String

        Dim q = 0
        Dim j As Integer
        Dim i As Integer
        ' First pass: each row adds one bar and one axis label, which keeps labels aligned with
        ' bars by position.
        For Each row As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In daset.TblRiesgoAmenazaEstudio
            serieBarra.AddItem(row.porcentajePE)

            ' The bar's colour follows its porcentajePE value, and q indexes the item just added.
            ' For example, 35 gives red, 65 gives yellow and 90 gives green.
            If row.porcentajePE < 40 Then
                serieBarra(q).Appearance.FillStyle.MainColor = Color.Red
                serieBarra(q).Appearance.FillStyle.SecondColor = Color.DarkRed
                serieBarra.Appearance.TextAppearance.TextProperties.Color = Color.Black
                q += 1
            ElseIf 39 < (row.porcentajePE) And row.porcentajePE < 80 Then

                serieBarra(q).Appearance.FillStyle.MainColor = Color.Yellow
                serieBarra(q).Appearance.FillStyle.SecondColor = Color.Gold
                serieBarra.Appearance.TextAppearance.TextProperties.Color = Color.Black
                q += 1

            ElseIf 79 < (row.porcentajePE) And row.porcentajePE < 100.01 Then

                serieBarra(q).Appearance.FillStyle.MainColor = Color.LightGreen
                serieBarra(q).Appearance.FillStyle.SecondColor = Color.Green
                serieBarra.Appearance.TextAppearance.TextProperties.Color = Color.Black
                q += 1
            End If

            ' The label uses only the first four split pieces, and keeps only words longer than
            ' four characters, cut to four. "Gestion de Riesgos Operativos" becomes " Gest Ries
            ' Oper", with a leading space. Empty pieces from repeated spaces are skipped but still
            ' use up one of the four positions.
            nombreConc = ""
            nombretbl = row.nombreEstudio
            Dim palArray() As String

            palArray = Split(nombretbl, " ")

            j = palArray.Length - 1
            For i = 0 To j
                If Not palArray(i) = "" Then
                    If i < 4 Then
                        If palArray(i).Count > 4 Then
                            nombreConQ = palArray(i).Remove(4)

                            nombreConc = nombreConc + " " + nombreConQ
                        End If
                    End If
                End If
            Next i

            ' Adds exactly one axis item per row, even when no word qualifies and the label is
            ' empty.
            Chart1.PlotArea.XAxis.AddItem(nombreConc)


        Next row

        Chart1.Series.Add(serieBarra)

        ' Second series for the residual percentage. It uses one light fill for all items instead
        ' of per-bar colours.
        serieBarra = New Telerik.Reporting.Charting.ChartSeries
        serieBarra.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieBarra.Appearance.FillStyle.MainColor = Color.Snow
        serieBarra.Appearance.FillStyle.SecondColor = Color.AliceBlue

        serieBarra.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom

        serieBarra.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieBarra.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.inside

        'El 2do ciclo se usa para insertar los valores de porcentaje Residual
        For Each row As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In daset.TblRiesgoAmenazaEstudio
            serieBarra.AddItem(row.porcentajeRR)
        Next row

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Turns off automatic label placement, then sets a fixed offset of 20 and a 290-degree
        ' rotation for the abbreviated names.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0!
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True

        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' Added after the porcentajePE series, so each row shows its porcentajePE bar beside its
        ' porcentajeRR bar.
        Chart1.Series.Add(serieBarra)
    End Sub

End Class
