' Builds a Telerik report whose chart shows historical ExpoRiesgo values as bars, one per
' monitoring row, labelled on the X axis by monitoring date. Each filter property stores its value
' in a field and also copies it into the report parameter of the same name. When the chart asks
' for data, the handler picks one query from those fields, then fills the series and axis labels
' together. It then recolours the bars from a fixed nine-entry palette.
Imports System.Drawing
Imports Com.Alvozo.AccesoDatos
Imports Telerik.Reporting
Imports Telerik.Reporting.Charting

Partial Public Class ReporteGraficaHistoricoMonitoreosBcpExpoRiesgo
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
    End Sub

    Dim _idTipoArea As Integer
    ''' <summary>
    ''' The setter writes the report parameter before the field, but only the field is read when the
    ''' chart chooses its query.
    ''' </summary>
    Public Property IdTipoArea() As Integer
        Get
            Return Me._idTipoArea
        End Get
        Set(ByVal value As Integer)
            InicializarTipoArea(value)
            Me._idTipoArea = value
        End Set
    End Property
    Protected Sub InicializarTipoArea(ByVal IdTipoArea As Integer)
        Me.ReportParameters("IdTipoArea").Value = IdTipoArea
    End Sub

    Dim _idArea As Integer
    ''' <summary>
    ''' Same pattern as IdTipoArea, feeding the "IdArea" parameter.
    ''' </summary>
    Public Property IdArea() As Integer
        Get
            Return Me._idArea
        End Get
        Set(ByVal value As Integer)
            InicializarArea(value)
            Me._idArea = value
        End Set
    End Property
    Protected Sub InicializarArea(ByVal IdArea As Integer)
        Me.ReportParameters("IdArea").Value = IdArea
    End Sub

    Dim _idActividadCritica As Integer
    ''' <summary>
    ''' Same pattern, feeding the "IdActividadCritica" parameter.
    ''' </summary>
    Public Property IdActividadCritica() As Integer
        Get
            Return Me._idActividadCritica
        End Get
        Set(ByVal value As Integer)
            InicializarActividad(value)
            Me._idActividadCritica = value
        End Set
    End Property
    Protected Sub InicializarActividad(ByVal IdActividadCritica As Integer)
        Me.ReportParameters("IdActividadCritica").Value = IdActividadCritica
    End Sub

    Dim _idCategoriaBcp As Integer
    ''' <summary>
    ''' Only used when the other three filters are all zero.
    ''' </summary>
    Public Property IdCategoriaBcp() As Integer
        Get
            Return Me._idCategoriaBcp
        End Get
        Set(ByVal value As Integer)
            InicializarCategoria(value)
            Me._idCategoriaBcp = value
        End Set
    End Property

    ''' <summary>
    ''' Shared accessor exposing the localized ExpoRiesgo text, the same resource used as the series
    ''' name.
    ''' </summary>
    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.ExpoRiesgo
    End Function

    Public Shared Function Monitoreos() As String
        Return My.Resources.Idioma.Monitoreos
    End Function

    Protected Sub InicializarCategoria(ByVal IdCategoriaBcp As Integer)
        Me.ReportParameters("IdCategoriaBcp").Value = IdCategoriaBcp
    End Sub

    ''' <summary>
    ''' Rebuilds the chart on every data request; clearing the series and X-axis items first keeps
    ''' repeated renders from stacking bars or labels.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = 512
        Me.Chart1.Legend.Visible = False

        Dim serie As New ChartSeries
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        serie.Name = My.Resources.Idioma.ExpoRiesgo
        serie.Type = ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.YellowGreen
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        Dim mon As LogicaNegocio.BCP.IMonitoreoBcp = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
        Dim daoMon As PlanContinuidadNegocio.IDaoCategoriaMonitoreo = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

        Dim datasource As LogicaNegocio.DsHistoricoMonitoreo
        ' The first nonzero filter wins, in this order. For example, IdTipoArea=0, IdArea=5 and
        ' IdActividadCritica=3 query by area and ignore the activity. When all three are zero, the
        ' category query runs through the data-access layer instead of the business service, even
        ' when IdCategoriaBcp is 0.
        If (IdTipoArea <> 0) Then
            datasource = mon.ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea(IdTipoArea)
        ElseIf (IdArea <> 0) Then
            datasource = mon.ConsultarHistoricoMonitoreosExpoRiesgoPorArea(IdArea)
        ElseIf (IdActividadCritica <> 0) Then
            datasource = mon.ConsultarHistoricoMonitoreosExpoRiesgoPorActividadClave(IdActividadCritica)
        Else
            datasource = daoMon.ConsultarHistoricoMonitoreosExpoRiesgoPorCategoria(IdCategoriaBcp)
        End If

        ' Each row adds one bar value and one date label, so bar n lines up with label n by
        ' insertion order.
        For Each row As LogicaNegocio.DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In datasource.TblHistoricoMonitoreo
            serie.AddItem(Convert.ToDouble(row.valorExpoRiesgo))
            Me.Chart1.PlotArea.XAxis.AddItem(row.fechaMonitoreo.ToString("dd/MM/yyyy"))
        Next

        ' cont indexes both palettes in parallel; both arrays hold nine colours, matching the
        ' reset bound of 8.
        Dim cont As Integer = 0
        Dim collectionFrom As Color() = New Color() {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Tomato, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim collectionTo As Color() = New Color() {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.Salmon, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}
        For Each item As ChartSeriesItem In serie.Items
            ' Wraps after index 8, so the tenth bar (index 9) reuses the first colour pair.
            If cont > 8 Then
                cont = 0
            End If
            item.Appearance.FillStyle.MainColor = collectionFrom(cont)
            item.Appearance.FillStyle.SecondColor = collectionTo(cont)
            cont += 1

        Next

        ' Turning off auto-scaling keeps the added date labels rather than generated axis values.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.Series.Add(serie)
        ' The integer 1 converts to True.
        Me.Chart1.PlotArea.XAxis.Visible = 1

    End Sub

End Class
