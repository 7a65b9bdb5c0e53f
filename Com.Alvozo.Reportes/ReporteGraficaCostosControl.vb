' Draws a Telerik report pie chart of four cost figures for one threat study. When Chart1 asks for
' data, the handler looks up the stage-five risk service, queries the study whose id is in
' IdEstudioAmenaza, and builds one pie series with four coloured items. IdEstudioAmenaza must be
' set before the chart renders, and a flag keeps the axis labels from being added twice.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports com.Alvozo.LogicaNegocio
Imports com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ReporteGraficaCostosControl
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' The report itself has no data; the chart loads its own in the NeedDataSource handler.
        Me.DataSource = Nothing
    End Sub

    Private _idEstudioAmenaza As Integer
    ''' <summary>
    ''' The study id is passed straight to the service query and stays 0 unless it is set.
    ''' </summary>
    Public Property IdEstudioAmenaza() As Integer
        Get
            Return _idEstudioAmenaza
        End Get
        Set(value As Integer)
            _idEstudioAmenaza = value
        End Set
    End Property
    ''' <summary>
    ''' Stays True once the four X-axis labels exist, so a later run of the handler on the same
    ''' instance does not add them again.
    ''' </summary>
    Dim adicionado As Boolean = False
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        'Fija la posición de la Leyenda
        Chart1.Legend.Appearance.Position.AlignedPosition = Chart1.Legend.Appearance.Position.AlignedPosition.Right Or Chart1.Legend.Appearance.Position.AlignedPosition.Bottom
        Chart1.Legend.Visible = False

        Dim serie As Telerik.Reporting.Charting.ChartSeries
        Dim ds As DsEstudioAmenaza
        Dim sgre As ISistemaGestionRiesgosEtapaCinco

        sgre = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        ' Only row 0 of TblEstudioAmenaza is used, and if the table is empty that index throws.
        ds = sgre.ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza(IdEstudioAmenaza)
        ' Clearing drops any series from an earlier render, so the chart ends with exactly one pie
        ' series.
        Chart1.Series.ClearItems()
        Chart1.Series.Clear()
        serie = New Telerik.Reporting.Charting.ChartSeries
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Pie


        'Se asigna un Color de relleno a la serie
        serie.Appearance.FillStyle.MainColor = Color.DarkCyan
        'Se asigna un segundo Color de Relleno
        serie.Appearance.FillStyle.SecondColor = Color.Cyan

        'Se define la ubicacion de las etiquetas de la serie 
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        'Se define el color del las etiquetas
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black

        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        If Not adicionado Then
            Chart1.PlotArea.XAxis.AddItem(My.Resources.Idioma.PAE)
            Chart1.PlotArea.XAxis.AddItem(My.Resources.Idioma.PAEDC)
            Chart1.PlotArea.XAxis.AddItem(My.Resources.Idioma.CostoCTL)
            Chart1.PlotArea.XAxis.AddItem(My.Resources.Idioma.BENEF)
            adicionado = True
        End If
        ' The order of items 0 to 3 must match the axis labels above and the colour indices below.
        serie.AddItem(Convert.ToDouble(ds.TblEstudioAmenaza(0).perdidaAnualAdCtrl))
        serie.AddItem(Convert.ToDouble(ds.TblEstudioAmenaza(0).perdidaAnualDdCtrl))
        serie.AddItem(Convert.ToDouble(ds.TblEstudioAmenaza(0).costoTotalControl))
        serie.AddItem(Convert.ToDouble(ds.TblEstudioAmenaza(0).beneficioSeguridad))
        ' Each item's colours override the series' cyan fill.
        serie(0).Appearance.FillStyle.MainColor = Color.Orange
        serie(0).Appearance.FillStyle.SecondColor = Color.DarkOrange
        serie(1).Appearance.FillStyle.MainColor = Color.Red
        serie(1).Appearance.FillStyle.SecondColor = Color.DarkRed

        serie(2).Appearance.FillStyle.MainColor = Color.LightBlue
        serie(2).Appearance.FillStyle.SecondColor = Color.Blue

        serie(3).Appearance.FillStyle.MainColor = Color.LightGreen
        serie(3).Appearance.FillStyle.SecondColor = Color.Green
        ' With AutoScale off, the axis shows the items added by hand above.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Auto
        Chart1.Series.Add(serie)
    End Sub

End Class
