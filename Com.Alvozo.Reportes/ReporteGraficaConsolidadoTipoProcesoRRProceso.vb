' Builds a bar chart that compares two percentages for each study row returned for a company and
' macroprocess type. Callers set IdEmpresa and IdTipoMacroproceso before the chart asks for data,
' because the NeedDataSource handler passes them to the query. The handler clears the chart, then
' loops over the rows once to add banded porcentajePE bars and abbreviated axis labels. It loops
' over the same rows again to add uniformly coloured porcentajeRR bars, so the bars and labels
' line up by index. PE and Proceso are Shared, so they return localized resource strings without
' needing a report instance.
Partial Public Class ReporteGraficaConsolidadoTipoProcesoRRProceso
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    ''' <summary>
    ''' Passed as the first argument of the residual-risk query in Chart1_NeedDataSource.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property

    Private _idTipoMacroproceso As Integer
    ''' <summary>
    ''' Passed as the second argument of the residual-risk query, alongside IdEmpresa.
    ''' </summary>
    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            _idTipoMacroproceso = value
        End Set
    End Property

    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Procesos
    End Function
    Public Sub New()
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Runs when the chart needs data, and rebuilds both series and the X axis from scratch each
    ''' time.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        ' Detach legend from the title and place it at the bottom
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        ' The legend is hidden, so the bottom alignment only matters if Visible is turned back on.
        Chart1.Legend.Visible = False

        ' Create a new series object and assign a type.
        Dim series1 As New Telerik.Reporting.Charting.ChartSeries

        ' Clear the chart
        Chart1.Series.Clear()
        ' AddItem appends, so clearing here keeps labels from an earlier pass out of the new one.
        Chart1.PlotArea.XAxis.Clear()

        ' Use the Type property to set the type of chart to display.
        series1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        ' Configure the label's appearance
        series1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        series1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        series1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim interfaz As LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        interfaz = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim datos = interfaz.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(Me.IdEmpresa, Me.IdTipoMacroproceso)
        Dim grafiaconsolidadotipoproceso1 As String
        Dim GraficaTexto As String
        ' contadorColor is the index of the item just added to series1, and it advances only when
        ' one of the colour bands below matches.
        Dim contadorColor As Integer = 0
        Dim c As Integer
        Dim IniciaLinea As String
        Dim LineasNombreProceso() As String
        For Each row As LogicaNegocio.DsEstudio.TblEstudioRow In datos.TblEstudio

            series1.AddItem(row.porcentajePE)
            ' Bands are checked in order: below 40 is red, over 39 and under 80 is yellow, over 79
            ' up to 100.01 is green. For example, 39.5 stops at the first test (red) and 85
            ' reaches the third (green).
            If row.porcentajePE < 40 Then
                series1(contadorColor).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                series1(contadorColor).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                series1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                contadorColor = contadorColor + 1
            ElseIf 39 < row.porcentajePE And row.porcentajePE < 80 Then
                series1(contadorColor).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                series1(contadorColor).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                series1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                contadorColor = contadorColor + 1
            ElseIf 79 < row.porcentajePE And row.porcentajePE < 100.01 Then
                series1(contadorColor).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                series1(contadorColor).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                series1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                contadorColor = contadorColor + 1
            End If
            grafiaconsolidadotipoproceso1 = ""
            GraficaTexto = CType(row.nombreEstudio, String)
            ' The label is built from the first four space-separated pieces, counting empty pieces
            ' from double spaces. Each piece longer than four characters is cut to its first four,
            ' and shorter pieces are dropped. For example, "Gestion de Recursos Humanos" gives "
            ' Gest Recu Huma", with a leading space.
            LineasNombreProceso = Split(GraficaTexto, " ")

            For c = 0 To LineasNombreProceso.Length - 1
                If LineasNombreProceso(c) <> "" Then
                    If c < 4 Then
                        If LineasNombreProceso(c).Count > 4 Then
                            IniciaLinea = LineasNombreProceso(c).Remove(4)
                            grafiaconsolidadotipoproceso1 = grafiaconsolidadotipoproceso1 + " " + IniciaLinea
                        End If
                    End If


                End If
            Next



            ' One axis item per row, in row order, so label i sits under bar i of both series.
            Chart1.PlotArea.XAxis.AddItem(grafiaconsolidadotipoproceso1)

        Next

        Chart1.Series.Add(series1)


        ' Create a new series object and assign a type.
        Dim series2 As New Telerik.Reporting.Charting.ChartSeries
        series2.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        series2.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        series2.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        series2.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        series2.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        series2.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        ' This second pass reads the same rows in the same order, so each porcentajeRR bar pairs
        ' with the porcentajePE bar at the same index.
        For Each row As LogicaNegocio.DsEstudio.TblEstudioRow In datos.TblEstudio
            series2.AddItem(row.porcentajeRR)
        Next


        ' Automatic scaling and placement are turned off so the labels keep the manual Y offset of
        ' 20 and the 290-degree rotation set below.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Show
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black


        ' Add the new series to the chart
        Chart1.Series.Add(series2)

    End Sub
End Class
