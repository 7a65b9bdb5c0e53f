' Draws a bar chart of threat totals per study for a Telerik report, using the rows that the
' residual-risk consolidation service returns for the filter held in DatosConsulta. DatosConsulta
' must be set before the chart asks for its data, because the handler passes it straight to the
' service. Each row yields one bar and one X-axis label, added in the same order so that each bar
' stays paired with its label. The two shared functions return localized text from resources.
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting.Charting.Styles
Partial Public Class ReporteGraficaTotalAmenazasTipoProcesoRRCategoriaProceso
    Inherits Telerik.Reporting.Report


#Region "Propiedades"
    Public Property DatosConsulta() As LogicaNegocio.DsRiesgoAmenazaEstudio


#End Region
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas

    End Function

    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Procesos

    End Function

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Me.Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Center
        Me.Chart1.Legend.Visible = False

        Dim series1 As New Telerik.Reporting.Charting.ChartSeries


        ' Clearing both the series and the axis items makes each data request rebuild the chart
        ' instead of adding to what an earlier run left.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        series1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        series1.Appearance.FillStyle.MainColor = Drawing.Color.LightBlue
        series1.Appearance.FillStyle.SecondColor = Drawing.Color.Blue


        series1.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.TopRight

        series1.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

        series1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside
        Dim nombreFinalEstudio As String
        Dim iConsolidado As ConsolidadoRiesgo.IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim datos As LogicaNegocio.DsRiesgoAmenazaEstudio = iConsolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso(Me.DatosConsulta)
        Dim pos As Integer
        Dim nombreFinal2 As String
        Dim nombreCorto As String
        Dim arrayPalabras() As String
        For Each registro As LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datos.TblRiesgoAmenazaEstudio
            series1.AddItem(CType(registro.TotalAmenazas, Double))
            nombreCorto = ""

            nombreFinal2 = registro.nombreEstudio
            arrayPalabras = Split(nombreFinal2, " ")
            ' Abbreviates the study name. Among the first four space-separated tokens, only words
            ' longer than four characters are kept, each cut to its first four characters, and
            ' empty tokens from double spaces still use up one of those four positions. For
            ' example, "Gestion de Recursos Humanos" gives " Gest Recu Huma": "de" is dropped and
            ' the label keeps a leading space.
            For pos = 0 To arrayPalabras.Length - 1
                If Not arrayPalabras(pos) = "" Then
                    If pos < 4 Then
                        If arrayPalabras(pos).Count > 4 Then
                            nombreFinalEstudio = arrayPalabras(pos).Remove(4)
                            nombreCorto = nombreCorto & " " & nombreFinalEstudio
                        End If

                    End If

                End If
            Next

            Me.Chart1.PlotArea.XAxis.AddItem(nombreCorto)
        Next
        ' Automatic scaling is off so that the axis shows the labels added in the loop.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        ' Automatic placement is turned off here, so the labels use the fixed Y offset of 20 and
        ' the 290 degree rotation set on the next lines.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black


        Me.Chart1.Series.Add(series1)

    End Sub
End Class
