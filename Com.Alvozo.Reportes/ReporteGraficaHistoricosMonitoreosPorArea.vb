' A Telerik report that draws a bar chart of monitoring history for a company and study, limited
' to an area, a scenario or a category. Each filter property stores its ID and also writes it into
' the report parameter of the same name. When Chart1 asks for data, its handler reads these
' properties, picks one of three service queries, and adds one bar per returned row to each of two
' series: existing protection, coloured by the row's level, and residual risk. The properties are
' read when the chart binds its data, so they must be set before the report renders.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos


Partial Public Class ReporteGraficaHistoricosMonitoreosPorArea
    Inherits Telerik.Reporting.Report


    ''' <summary>
    ''' InitializeComponent builds the designer-defined parts, including Chart1, whose
    ''' NeedDataSource event is handled below.
    ''' </summary>
    Public Sub New()
        InitializeComponent()


    End Sub

#Region "Propiedades"

    ''' <summary>
    ''' Defaults to 0 until assigned; it is passed to every history query.
    ''' </summary>
    Dim _IdEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _IdEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field is stored, so if the parameter
            ' lookup fails the field keeps its previous value.
            InicializarEmpresa(value)
            _IdEmpresa = value
        End Set
    End Property


    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub


    Dim _IdEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _IdEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _IdEstudio = value
        End Set
    End Property


    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' A nonzero value here takes precedence over scenario and category when the chart chooses its
    ''' query.
    ''' </summary>
    Dim _IdEstudioArea As Integer
    Public Property IdEstudioArea() As Integer
        Get
            Return _IdEstudioArea
        End Get
        Set(ByVal value As Integer)
            InicializarEstudioArea(value)
            _IdEstudioArea = value
        End Set
    End Property


    Protected Sub InicializarEstudioArea(ByVal IdEstudioArea As Integer)
        ReportParameters("IdEstudioArea").Value = IdEstudioArea
    End Sub

    ''' <summary>
    ''' Used by the chart query only when IdEstudioArea is 0.
    ''' </summary>
    Dim _IdEstudioEscenario As Integer
    Public Property IdEstudioEscenario() As Integer
        Get
            Return _IdEstudioEscenario
        End Get
        Set(ByVal value As Integer)
            InicializarEstudioEscenario(value)
            _IdEstudioEscenario = value
        End Set
    End Property


    Protected Sub InicializarEstudioEscenario(ByVal IdEstudioEscenario As Integer)
        ReportParameters("IdEstudioEscenario").Value = IdEstudioEscenario
    End Sub

    ''' <summary>
    ''' Used only when both IdEstudioArea and IdEstudioEscenario are 0, and then it is used even if
    ''' it is still 0.
    ''' </summary>
    Dim _IdEstudioCategoria As Integer
    Public Property IdEstudioCategoria() As Integer
        Get
            Return _IdEstudioCategoria
        End Get
        Set(ByVal value As Integer)
            InicializarEstudioCategoria(value)
            _IdEstudioCategoria = value
        End Set
    End Property


    Protected Sub InicializarEstudioCategoria(ByVal IdEstudioCategoria As Integer)
        ReportParameters("IdEstudioCategoria").Value = IdEstudioCategoria
    End Sub

    ''' <summary>
    ''' Passed unchanged to whichever of the three history queries runs.
    ''' </summary>
    Dim _TipoMonitoreo As Integer
    Public Property TipoMonitoreo() As Integer
        Get
            Return _TipoMonitoreo
        End Get
        Set(ByVal value As Integer)
            InicializarTipoMonitoreo(value)
            _TipoMonitoreo = value
        End Set
    End Property


    Protected Sub InicializarTipoMonitoreo(ByVal TipoMonitoreo As Integer)
        ReportParameters("TipoMonitoreo").Value = TipoMonitoreo
    End Sub


#End Region


#Region "Funciones"

    ''' <summary>
    ''' Shared, so it can be called without a report instance; it returns the localized resource
    ''' text.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento

    End Function

    Public Shared Function Monitoreo() As String
        Return My.Resources.Idioma.Monitoreos

    End Function

#End Region


    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim serie1 As New ChartSeries


        ' Clearing the old series and axis items keeps bars and date labels from piling up if the
        ' chart requests data more than once.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serie1.Name = My.Resources.Idioma.Monitoreos
        serie1.Type = ChartSeriesType.Bar
        serie1.Appearance.LabelAppearance.Position.AlignedPosition = Styles.AlignedPositions.Bottom
        serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie1.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim i As Integer

        Dim sgrhistorico As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim dsHistoricoMonitoreo As DsHistoricoMonitoreo


        ' Example: with area 5 and scenario 3 the area query runs; with area 0 and scenario 3 the
        ' scenario query runs; with both at 0 the category query runs.
        If IdEstudioArea <> 0 Then
            dsHistoricoMonitoreo = sgrhistorico.ConsultarHistoricoPorIdEstudioArea(IdEmpresa, IdEstudio, IdEstudioArea, TipoMonitoreo)

        ElseIf IdEstudioEscenario <> 0 Then
            dsHistoricoMonitoreo = sgrhistorico.ConsultarHistoricoPorIdEstudioEscenario(IdEmpresa, IdEstudio, IdEstudioEscenario, TipoMonitoreo)
        Else
            dsHistoricoMonitoreo = sgrhistorico.ConsultarHistoricoPorIdEstudioCategoria(IdEmpresa, IdEstudio, IdEstudioCategoria, TipoMonitoreo)

        End If


        'Seleccionamos los colores del semaforo en la rama
        i = 0
        ' Each row adds one bar, labelled with its raw value, and one x-axis label in
        ' day/month/year form, so bars and dates line up by position; i is the index used to
        ' colour the item just added.
        For Each drRow As DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In dsHistoricoMonitoreo.TblHistoricoMonitoreo

            serie1.AddItem(Convert.ToDouble(drRow.proteccionExistenteMonitoreo), drRow.proteccionExistenteMonitoreo)
            Chart1.PlotArea.XAxis.AddItem(drRow.fechaMonitoreo.ToString("dd/MM/yyyy"))

            ' Each known level gets a two-colour fill, main and second. A row whose colorNivel
            ' matches no case gets no fill set here.
            Select Case drRow.colorNivel
                Case "amarillo"
                    serie1.Item(i).Appearance.FillStyle.MainColor = Color.Yellow
                    serie1.Item(i).Appearance.FillStyle.SecondColor = Color.Gold
                    serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1
                Case "naranja"
                    serie1.Item(i).Appearance.FillStyle.MainColor = Color.Orange
                    serie1.Item(i).Appearance.FillStyle.SecondColor = Color.OrangeRed
                    serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1
                Case "verde"
                    serie1.Item(i).Appearance.FillStyle.MainColor = Color.LightGreen
                    serie1.Item(i).Appearance.FillStyle.SecondColor = Color.Green
                    serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1
                Case "rojo"
                    serie1.Item(i).Appearance.FillStyle.MainColor = Color.Red
                    serie1.Item(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                    serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1

            End Select

        Next

        ' The residual-risk series reads the same rows in the same order, so its item n shares
        ' x-axis label n with the protection series. It has no name, and the legend is hidden
        ' anyway.
        Dim serie2 As New ChartSeries
        serie2.Type = ChartSeriesType.Bar
        serie2.Appearance.FillStyle.MainColor = Color.Snow
        serie2.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serie2.Appearance.LabelAppearance.Position.AlignedPosition = Styles.AlignedPositions.Bottom
        serie2.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie2.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside


        For Each drRow As DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In dsHistoricoMonitoreo.TblHistoricoMonitoreo
            serie2.AddItem(Convert.ToDouble(drRow.riesgoResidualMonitoreo), drRow.riesgoResidualMonitoreo)


        Next


        ' With AutoScale off, the axis shows the date labels added above instead of generated
        ' ticks.
        Chart1.PlotArea.XAxis.AutoScale = False

        ' The protection series is added first and the residual-risk series second, which sets
        ' their order on the chart.
        Chart1.Series.Add(serie1)
        Chart1.PlotArea.XAxis.Visible = Styles.ChartAxisVisibility.True

        Chart1.Series.Add(serie2)

    End Sub
End Class
