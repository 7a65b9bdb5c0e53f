' Draws a bar chart of threat counts per segment for one study and agent. When Chart1 requests
' data, its handler rebuilds the chart from scratch, queries the risk-management service with
' IdEstudio and IdAgente, and adds one bar per returned row, labelled by segment id. Both
' properties must be set before the report renders. The two shared functions return localized text
' from the resources.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Charting

Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaRiesgoInherentePorSegmento
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Filters for the query; both stay 0 until assigned.
    ''' </summary>
    Private _idEstudio As Integer
    Private _idAgente As Integer


    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            _idEstudio = value
        End Set
    End Property

    Public Property IdAgente() As Integer
        Get
            Return _idAgente
        End Get
        Set(ByVal value As Integer)
            _idAgente = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function
    Public Shared Function Segmento() As String
        Return My.Resources.Idioma.Segmento
    End Function
    
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        Chart1.Legend.Visible = False
        ' Clearing first keeps repeated data requests from stacking duplicate bars and axis
        ' labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Dim serie1 As New ChartSeries
        serie1.Name = "Amenazas"
        serie1.Type = ChartSeriesType.Bar
        serie1.Appearance.FillStyle.MainColor = Color.LightBlue
        serie1.Appearance.FillStyle.SecondColor = Color.Blue
        serie1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Default

        Dim negocio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim x As DsEstudioAmenazaSegmento = negocio.ConsultarRiesgoInherentePorSegmentos(Me.IdEstudio, Me.IdAgente)

        ' Bars and axis items are added in the same order, so the i-th label names the i-th bar;
        ' an empty table leaves the chart without bars.
        For Each Fila As DsEstudioAmenazaSegmento.TblEstudioAmenazaSegmentoRow In x.TblEstudioAmenazaSegmento
            serie1.AddItem(Fila.TotalAmenazas)
            Chart1.PlotArea.XAxis.AddItem(Fila.idSegmento)
        Next
        ' With AutoScale off, the axis shows the segment items added above instead of computed
        ' ticks.
        Chart1.PlotArea.XAxis.AutoScale = False
       
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        ' Automatic label placement is turned off so the fixed Y offset of 5 applies.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Show
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is attached only after it holds every row.
        Chart1.Series.Add(serie1)

    End Sub
End Class
