' Fills a Telerik report chart with one line series of inherent risk levels for a single study and
' scenario, one point per row returned by the risk service. Each point is coloured by its level,
' and its X-axis label comes from the company's inherent-risk table. Setting IdEmpresa also writes
' the "IdEmpresa" report parameter, while IdEstudio and IdEscenario are only stored. The chart's
' NeedDataSource handler reads all three properties, so they must be set before the report
' renders.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles

Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Partial Public Class ReporteGraficaPerfileriesgoInherentePorEscenarioNivel2
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns the text of the NumeroAmenazas entry in the Idioma resources.
    ''' </summary>
    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function
    ''' <summary>
    ''' Returns the text of the NivelRiesgo entry in the Idioma resources.
    ''' </summary>
    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Keeps the report parameter in step with the property, while the chart handler reads
            ' the stored field.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' Only stored here and read later by the chart handler as the study to query.
            _idEstudio = value
        End Set
    End Property

    Private _idEscenario As Integer
    Public Property IdEscenario() As Integer
        Get
            Return _idEscenario
        End Get
        Set(ByVal value As Integer)
            _idEscenario = value
        End Set
    End Property


    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The parameter is looked up by name, so the report must define a parameter called
        ' "IdEmpresa".
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Bottom
        Chart1.Legend.Visible = False
        ' Clearing the series and X axis first means a repeated data request rebuilds the chart
        ' instead of appending duplicate points and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        Dim Series As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries
        Series.Name = "Riesgos"
        Series.Type = Telerik.Reporting.Charting.ChartSeriesType.Line
        Series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
        Dim reglaRiesgoEAE As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos
        reglaRiesgoEAE = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsNivelesRiesgo As DsEstudioAmenazaEscenario = reglaRiesgoEAE.ConsultarNivelRiesgoInherentePorEscenario(IdEstudio, IdEscenario)

        Dim reglaRiesgoInherente As Configuracion.IConfiguracionElementoSGR
        reglaRiesgoInherente = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsRiesgosInherentes As DsRiesgoInherente = reglaRiesgoInherente.ConsultarRiesgoInherente(IdEmpresa)
        ' idx follows the row position, so Series.Items(idx) is the point just added only while
        ' every earlier row matched one of the cases below.
        Dim idx As Integer = 0
        For Each row As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsNivelesRiesgo.TblEstudioAmenazaEscenario.Rows
            ' Level maps to an inherent-risk row and colour: 1 uses row 0 in red, 2 uses row 2 in
            ' yellow, 4 uses row 1 in orange, 3 uses row 3 in green. For example, rows with levels
            ' 3 then 1 give point 0 in green labelled with row 3's description, then point 1 in
            ' red labelled with row 0's. The inherent-risk table therefore needs at least four
            ' rows in this order.
            Select Case dsNivelesRiesgo.TblEstudioAmenazaEscenario.Item(idx).idNivel
                Case 1
                    Series.AddItem(CDbl(dsNivelesRiesgo.TblEstudioAmenazaEscenario.Item(idx).nivelRiesgo))
                    Chart1.PlotArea.XAxis.AddItem(dsRiesgosInherentes.TblRiesgoInherente.Rows(0).Item("descripcion"))
                    Series.Items(idx).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                    Series.Items(idx).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                Case 2
                    Series.AddItem(CDbl(dsNivelesRiesgo.TblEstudioAmenazaEscenario.Item(idx).nivelRiesgo))
                    Chart1.PlotArea.XAxis.AddItem(dsRiesgosInherentes.TblRiesgoInherente.Rows(2).Item("descripcion"))
                    Series.Items(idx).Appearance.FillStyle.MainColor = System.Drawing.Color.LightYellow
                    Series.Items(idx).Appearance.FillStyle.SecondColor = System.Drawing.Color.Yellow
                Case 3
                    Series.AddItem(CDbl(dsNivelesRiesgo.TblEstudioAmenazaEscenario.Item(idx).nivelRiesgo))
                    Chart1.PlotArea.XAxis.AddItem(dsRiesgosInherentes.TblRiesgoInherente.Rows(3).Item("descripcion"))
                    Series.Items(idx).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                    Series.Items(idx).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                Case 4
                    Series.AddItem(CDbl(dsNivelesRiesgo.TblEstudioAmenazaEscenario.Item(idx).nivelRiesgo))
                    Chart1.PlotArea.XAxis.AddItem(dsRiesgosInherentes.TblRiesgoInherente.Rows(1).Item("descripcion"))
                    Series.Items(idx).Appearance.FillStyle.MainColor = System.Drawing.Color.Orange
                    Series.Items(idx).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkOrange
            End Select

            idx = idx + 1
        Next

        ' With automatic scaling off, the axis shows the labels added in the loop rather than
        ' generated numeric ticks.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5.0!
        ' A 315 degree angle slants the category labels so long descriptions fit under the plot.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 315.0!
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        ' The series joins the chart only after all its points and colours are set.
        Chart1.Series.Add(Series)
    End Sub
End Class
