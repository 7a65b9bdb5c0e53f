' Builds a bar chart of how many threats fall into each loss range for one study, scenario and
' level. The chart requests its data through the NeedDataSource handler, which fetches it from the
' service located at run time. The three Id properties must be set before the chart renders,
' because the handler passes them straight to the query.
Imports System.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Telerik.Reporting
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaPerfileriesgoInherentePorEscenarioNivel3
    Inherits Telerik.Reporting.Report

    Public Property IdEstudio() As Integer
    Public Property IdEscenario() As Integer
    Public Property IdNivel() As Integer

#Region "Constructores"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Returns localized text from the Idioma resources; being Shared, it needs no report instance.
    ''' </summary>
    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function RangoPerdida() As String
        Return My.Resources.Idioma.RangoPerdida
    End Function

#End Region


    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Bottom
        Chart1.Legend.Visible = False
        ' Clearing existing series and axis items first stops a repeated data request from
        ' stacking duplicate bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Dim series As New ChartSeries
        series.Name = "Riesgos"
        series.Type = ChartSeriesType.Bar

        series.Appearance.FillStyle.MainColor = System.Drawing.Color.Cyan
        series.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkCyan

        Dim sgr As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        Dim ds As DsRangoPerdidaEstudio = sgr.ConsultarDistribucionAmenazasEnRangosDePerdidaPorEscenario(IdEstudio, IdEscenario, IdNivel)

        Dim i As Integer = 0

        For Each rp As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In ds.TblRangoPerdidaEstudio

            ' A null total still adds a zero bar, so each range keeps one bar under its own label;
            ' for example, a range 100 to 500 with no count shows "100-500" at height 0.
            If rp.IstotalAmenazasPorNivelNull Then
                series.AddItem(0.0)
                Chart1.PlotArea.XAxis.AddItem(rp.valorInicial & "-" & rp.valorFinal)

            Else
                series.AddItem(rp.totalAmenazasPorNivel)
                Chart1.PlotArea.XAxis.AddItem(rp.valorInicial & "-" & rp.valorFinal)
            End If

        Next

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Left
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 270.0F
        ' With AutoScale off, the axis shows the range labels added in the loop.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True
        Chart1.Series.Add(series)
    End Sub


End Class
