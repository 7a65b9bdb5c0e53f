' Builds a bar chart of threat counts by risk level for one study and monitoring. When the chart
' asks for data, the handler fetches a dataset from the risk-management service using IdEstudio
' and IdMonitoreo. It then adds four bar series in a fixed order: acceptable, high, grave and very
' high. Each row of the returned table adds one bar to every series, so the bars at the same
' position refer to the same row. The Id properties must be set before the report renders.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Public Class ReporteGraficaPerfilRiesgoPorCategoria
    Inherits Telerik.Reporting.Report

#Region "Propiedades"
    Public Property IdEmpresa As Integer
    ''' <summary>
    ''' Passed to the service query in Chart1_NeedDataSource, together with IdMonitoreo.
    ''' </summary>
    Public Property IdEstudio As Integer
    Public Property IdMonitoreo As Integer

#End Region

#Region "Metodos"
    ''' <summary>
    ''' Shared, so it can be called without an instance; it returns the localized resource text.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function
#End Region

    Public Sub New()
        'This call is required by the Telerik Reporting Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Clears any existing series and axis items before adding new ones, so a second data request
    ''' does not stack duplicate series.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        ' The legend is hidden, so the position set just above has no visible effect.
        Chart1.Legend.Visible = False
        Dim serie As New Telerik.Reporting.Charting.ChartSeries

        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serie.Name = My.Resources.Idioma.Aceptable
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        Dim servicio As ISistemaGestionRiesgosEtapaSiete
        Dim datosRiesgo As DsRiesgoAmenazaEstudio
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        ' Every series below is built from this one dataset, read in the same row order.
        datosRiesgo = servicio.ConsultarPerfilRiesgoMonitoreoPorCategoria(Me.IdEstudio, False, Me.IdMonitoreo)
        For Each r As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datosRiesgo.TblRiesgoAmenazaEstudio

            ' A null count is written back into the row as 0. AddItem then always gets a number,
            ' and such a row shows a bar of height 0 labelled "0".
            If r.IsTotalAmenazasAceptableNull = True Then
                r.TotalAmenazasAceptable = 0
            End If

            ' The same count is used as both the bar value and its label.
            serie.AddItem(r.TotalAmenazasAceptable, r.TotalAmenazasAceptable)
            serie.Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
            serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
        Next

        Chart1.Series.Add(serie)

        serie = New Telerik.Reporting.Charting.ChartSeries
        Chart1.PlotArea.XAxis.Clear()
        serie.Name = My.Resources.Idioma.Alto

        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        For Each r As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datosRiesgo.TblRiesgoAmenazaEstudio

            If r.IsTotalAmenazasAltoNull = True Then
                r.TotalAmenazasAlto = 0
            End If

            serie.AddItem(r.TotalAmenazasAlto, r.TotalAmenazasAlto)

            serie.Appearance.FillStyle.MainColor = System.Drawing.Color.LightYellow
            serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Yellow
        Next
        Chart1.Series.Add(serie)

        serie = New Telerik.Reporting.Charting.ChartSeries
        Chart1.PlotArea.XAxis.Clear()
        ' This series name is a fixed literal, while the other three come from localized
        ' resources.
        serie.Name = "grave"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        For Each r As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datosRiesgo.TblRiesgoAmenazaEstudio
            If r.IsTotalAmenazasGraveNull = True Then
                r.TotalAmenazasGrave = 0
            End If
            serie.AddItem(r.TotalAmenazasGrave, r.TotalAmenazasGrave)
            serie.Appearance.FillStyle.MainColor = System.Drawing.Color.Orange
            serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkOrange
        Next
        Chart1.Series.Add(serie)

        serie = New Telerik.Reporting.Charting.ChartSeries
        Chart1.PlotArea.XAxis.Clear()
        serie.Name = My.Resources.Idioma.MuyAlto

        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        For Each r As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datosRiesgo.TblRiesgoAmenazaEstudio

            If r.IsTotalAmenazasMuyAltoNull = True Then
                r.TotalAmenazasMuyAlto = 0
            End If

            serie.AddItem(r.TotalAmenazasMuyAlto, r.TotalAmenazasMuyAlto)
            serie.Appearance.FillStyle.MainColor = System.Drawing.Color.Red
            serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
        Next
        ' The series are added in the order acceptable, high, grave, very high, which sets their
        ' order in the chart.
        Chart1.Series.Add(serie)

    End Sub
End Class
