' Builds a Telerik bar chart of total threats per scenario for one study. When the chart asks for
' data, its handler gets the study's inherent-risk-by-scenario dataset from the service locator,
' adds one bar and one X-axis label per row, then attaches the series. IdEstudio must be set
' before rendering, because the handler reads it only at that moment. The shared functions return
' localized resource strings.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Drawing
Imports Telerik.Reporting
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaPerfileriesgoInherentePorEscenario
    Inherits Telerik.Reporting.Report

#Region "Propiedades"
    ''' <summary>
    ''' Study key passed to the data query; it stays 0 unless assigned.
    ''' </summary>
    Dim _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            _idEstudio = value
        End Set
    End Property

#End Region


    Public Sub New()
        ' This call is required by the Telerik Reporting Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


    End Sub
    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function
    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenarios
    End Function
    ''' <summary>
    ''' Raised by Telerik when Chart1 needs data, so all series and axis content is built here
    ''' rather than in the designer.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        Chart1.Legend.Visible = False
      
        Dim serieData As New Telerik.Reporting.Charting.ChartSeries()
        serieData.Name = "Riesgos"
        serieData.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieData.Appearance.FillStyle.MainColor = Color.LightBlue
        serieData.Appearance.FillStyle.SecondColor = Color.Blue

        serieData.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        serieData.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieData.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside


        Dim sgr As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim ds As DsEstudioAmenazaEscenario = sgr.ConsultarRiesgoInherentePorEscenario(IdEstudio)
        ' Clearing first keeps a repeated data request from stacking old series or axis labels
        ' onto the new ones.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        ' The bar value and its label are added in the same pass, so the nth bar lines up with the
        ' nth scenario id; an empty table gives an empty chart.
        For Each row As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In ds.TblEstudioAmenazaEscenario
            serieData.AddItem(CDbl(row.TotalAmenazas))
            Chart1.PlotArea.XAxis.AddItem(CStr(row.idEscenario))
        Next
        ' Automatic scaling is turned off so the axis shows the labels added above instead of
        ' generated ticks.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopLeft
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(serieData)


    End Sub

End Class
