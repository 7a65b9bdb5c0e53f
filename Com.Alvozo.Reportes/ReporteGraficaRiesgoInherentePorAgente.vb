' Builds a bar chart of total threats for each agent in one risk study. When the chart raises
' NeedDataSource, the handler resolves the risk management service, loads that study's rows by
' IdEstudio and adds one bar and one x-axis label per row. IdEstudio must be set before the report
' renders, because the handler reads it then. The shared functions return localized title text.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Reportes.My.Resources

Partial Public Class ReporteGraficaRiesgoInherentePorAgente
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Study id passed to the service query; it stays 0 until the property is set.
    ''' </summary>
    Private _idEstudio As Integer

#Region " Propiedades "

    Public Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            Me._idEstudio = value
        End Set
    End Property

#End Region

    Public Sub New()
        MyBase.New()
        'This call is required by Telerik.
        InitializeComponent()
        'Add any initialization after InitializeComponent().
    End Sub
    'Método estático para obtener el titulo de las ordenadas
    Public Shared Function NumeroAmenazas() As String
        Return Idioma.NumeroAmenazas
    End Function
    'Método estático para obtener texto del titulo
    Public Shared Function Agente() As String
        Return Idioma.Agentes
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        Chart1.Legend.Visible = False

        Dim Amenazas As New Telerik.Reporting.Charting.ChartSeries
        Amenazas.Name = "Amenazas"
        Amenazas.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        Amenazas.Appearance.FillStyle.MainColor = Color.LightBlue
        Amenazas.Appearance.FillStyle.SecondColor = Color.Blue

        Amenazas.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Amenazas.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Amenazas.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        ' CType throws if the located service does not implement ISistemaGestionRiesgosEtapaDos.
        Dim servicioSgr As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        Dim ds As DsEstudioAmenazaAgente = servicioSgr.ConsultarRiesgoInherentePorAgenteGenerador(IdEstudio)
        ' Clearing first keeps a repeated data request from stacking new bars and labels onto old
        ' ones.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        ' Each bar and its axis label are added together, so they stay aligned: rows (agent 3,
        ' total 7) and (agent 5, total 2) give bars 7 and 2 labeled "3" and "5". An empty table
        ' leaves no bars.
        For Each AmenazaAgente As DsEstudioAmenazaAgente.TblEstudioAmenazaAgenteRow In ds.TblEstudioAmenazaAgente
            Amenazas.AddItem(CDbl(AmenazaAgente.TotalAmenazas))
            Chart1.PlotArea.XAxis.AddItem(CStr(AmenazaAgente.idAgente))

        Next
        ' With auto scale off, the axis shows the labels added in the loop instead of generated
        ' ticks.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(Amenazas)

    End Sub
End Class
