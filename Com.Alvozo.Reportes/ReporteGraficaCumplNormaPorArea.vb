' Fills a Telerik report chart with the percentage of norm compliance for each organizational area
' in one audit plan. When Chart1 asks for data, its handler clears the chart, loads one row per
' area from the audit service using IdPlanAuditoria, and adds one bar and one shortened x-axis
' label per row, in the same order. It then colors the bars from two parallel palettes, fixes the
' axis label layout and attaches the series. IdPlanAuditoria must be set before the report
' renders.
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaCumplNormaPorArea
    Inherits Telerik.Reporting.Report

    Public Property IdEmpresa As Integer

    ''' <summary>
    ''' Key passed to the audit service. Rows come back for this plan only.
    ''' </summary>
    Public Property IdPlanAuditoria As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns a localized caption from the language resources.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoNorma
    End Function

    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreasOrganizacionales
    End Function

    ''' <summary>
    ''' Runs each time the chart needs data and rebuilds everything from scratch. Bar i and x-axis
    ''' label i come from the same row.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim series1 As New Telerik.Reporting.Charting.ChartSeries
        Dim etiqueta As String
        Dim x As Integer
        Dim seriesItem As Telerik.Reporting.Charting.ChartSeriesItem
        Dim TipoArea As String

        ' Clearing first keeps repeated data requests from stacking old series or axis labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        TipoArea = My.Resources.Idioma.TipoArea

        series1.Name = TipoArea
        '''''''''''''Tipo de Grafica        
        series1.Type = CType(1, Telerik.Reporting.Charting.ChartSeriesType)
        series1.Appearance.FillStyle.MainColor = Drawing.Color.YellowGreen
        series1.Appearance.FillStyle.SecondColor = Drawing.Color.Green
        series1.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        series1.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
        series1.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        Dim servicio As AuditoriaSGR.IAuditoriaSGR
        ' The locator returns a general object, so it is cast to the audit service interface
        ' before querying.
        servicio = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.AuditoriaSGR), AuditoriaSGR.IAuditoriaSGR)

        Dim dsAreasAuditoria As DsAreaAuditoria
        dsAreasAuditoria = servicio.ConsultarPorcentajeCumplimientoNormasPorAreas(IdPlanAuditoria)
        ' Each row adds one bar and one label. Its value is the row's compliance figure as a
        ' double, and its text is the same figure as a string.
        For Each drAreasAuditoria As DsAreaAuditoria.TblAreaAuditoriaRow In dsAreasAuditoria.TblAreaAuditoria
            '''''Serie de datos
            series1.AddItem(Convert.ToDouble(drAreasAuditoria.proteccionExistenteAuditoria), CStr(drAreasAuditoria.proteccionExistenteAuditoria))
            '''''''''''''''''''Eje X
            etiqueta = ""
            Dim cadena As String
            cadena = drAreasAuditoria.nombreArea
            Dim arreglo() As String
            Dim a As Integer
            Dim recorto As String
            ' Splitting on single spaces turns repeated spaces into empty entries. Those still
            ' take an index, so they count toward the four-word limit.
            arreglo = Split(cadena, " ")

            ' Only words at index 0–3 that are longer than four characters are kept, each cut to
            ' four characters with a leading space. For example, "Gestion de Recursos Humanos"
            ' becomes " Gest Recu Huma". A name made only of short words gives an empty label.
            For a = 0 To arreglo.Length - 1
                If arreglo(a) <> "" Then
                    If a < 4 Then
                        If arreglo(a).Count > 4 Then
                            recorto = arreglo(a).Remove(4)
                            etiqueta = etiqueta & " " & recorto
                        End If
                    End If
                End If
            Next

            Chart1.PlotArea.XAxis.AddItem(etiqueta)
        Next

        x = 0
        Dim aColoritos1(8) As Drawing.Color
        aColoritos1(0) = Drawing.Color.DarkCyan
        aColoritos1(1) = Drawing.Color.Maroon
        aColoritos1(2) = Drawing.Color.Purple
        aColoritos1(3) = Drawing.Color.DarkRed
        aColoritos1(4) = Drawing.Color.Khaki
        aColoritos1(5) = Drawing.Color.DodgerBlue
        aColoritos1(6) = Drawing.Color.DarkMagenta
        aColoritos1(7) = Drawing.Color.MediumVioletRed
        aColoritos1(8) = Drawing.Color.SeaGreen

        Dim aColoritos2(8) As Drawing.Color
        aColoritos2(0) = Drawing.Color.MediumAquamarine
        aColoritos2(1) = Drawing.Color.Chocolate
        aColoritos2(2) = Drawing.Color.MediumPurple
        aColoritos2(3) = Drawing.Color.Red
        aColoritos2(4) = Drawing.Color.FloralWhite
        aColoritos2(5) = Drawing.Color.DeepSkyBlue
        aColoritos2(6) = Drawing.Color.Orchid
        aColoritos2(7) = Drawing.Color.MediumOrchid
        aColoritos2(8) = Drawing.Color.LightSeaGreen

        ' Colors repeat every nine bars. With 11 bars, bars 9 and 10 reuse palette slots 0 and 1,
        ' and each bar pairs the same slot from both palettes.
        For Each seriesItem In series1.Items
            If x > 8 Then
                x = 0
            End If
            seriesItem.Appearance.FillStyle.MainColor = aColoritos1(x)
            seriesItem.Appearance.FillStyle.SecondColor = aColoritos2(x)
            x = x + 1
        Next

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        ' Turning off automatic placement lets the fixed Y offset and rotation apply to the area
        ' labels.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 21.0!
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        ' With autoscale off, the axis shows the labels added above instead of generated ones.
        Chart1.PlotArea.XAxis.AutoScale = False 'Escalar
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True

        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

        ' The series is attached last, after every item has its colors.
        Chart1.Series.Add(series1)
    End Sub
End Class
