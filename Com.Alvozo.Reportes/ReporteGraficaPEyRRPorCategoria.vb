' Builds a report chart that sets, for each risk category of a study's monitoring, the
' existing-protection compliance percentage beside the residual-risk percentage. When Chart1 asks
' for data, its handler gets the category profile from the stage-seven risk-management service
' through LocalizadorServicios, using IdEstudio and IdMonitoreo, so these must be set before the
' report renders. Two bar series are built from the same rows in the same order.
' Existing-protection bars are colored by percentage band, and the X axis gets one category label
' per row.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports TR = Telerik.Reporting
Imports TRD = Telerik.Reporting.Drawing
Imports System.Drawing
Imports Telerik.Reporting.Charting

Partial Public Class ReporteGraficaPEyRRPorCategoria
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Returns the localized compliance-percentage caption; being Shared, it needs no report
    ''' instance.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

#Region "Atributos"
    Private _idEmpresa As Integer
    Private _idEstudio As Integer
    Private _idMonitoreo As Integer
#End Region

#Region "Métodos de Acceso"
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            _idEstudio = value
        End Set
    End Property
    Public Property IdMonitoreo() As Integer
        Get
            Return _idMonitoreo
        End Get
        Set(ByVal value As Integer)
            _idMonitoreo = value
        End Set
    End Property
#End Region

    Public Sub New()
        ' This call is required by the telerik Reporting Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

   
    ''' <summary>
    ''' Runs each time Chart1 needs data and rebuilds the whole chart from scratch.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart1.NeedDataSource
        Dim serieResiduales, serieExistente As ChartSeries

        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Me.Chart1.Legend.Visible = False
        serieExistente = New ChartSeries
        ' Clearing series and axis items first keeps a repeated NeedDataSource from stacking a
        ' second set of bars and labels on the previous one.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        serieExistente.Name = My.Resources.Idioma.ProteccionExistente
        serieExistente.Type = ChartSeriesType.Bar
        serieExistente.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serieExistente.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieExistente.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.OutEnd

        Dim riesgoGestion As ISistemaGestionRiesgosEtapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        Dim perfilRiesgoMonitoreo As DsRiesgoAmenazaEstudio
        Dim fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow
        perfilRiesgoMonitoreo = riesgoGestion.ConsultarPerfilRiesgoMonitoreoPorCategoria(Me.IdEstudio, False, Me.IdMonitoreo)
        ' Index of the bar just added to serieExistente, so its fill can be set per item; it moves
        ' forward only when one of the three bands matches.
        Dim contSerie As Integer = 0
        For Each fila In perfilRiesgoMonitoreo.TblRiesgoAmenazaEstudio
            serieExistente.AddItem(fila.porcentajePE, CStr(fila.porcentajePE))
            ' Bands: 35 is red, 60 is yellow and 85 or 100 is green. A value such as 39.5 passes
            ' both the first and second tests, and the first branch wins, so it is red.
            If fila.porcentajePE < 40 Then
                serieExistente(contSerie).Appearance.FillStyle.MainColor = Color.Red
                serieExistente(contSerie).Appearance.FillStyle.SecondColor = Color.DarkRed
                ' This sets the text color for the whole series, not for the single bar.
                serieExistente.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contSerie = contSerie + 1
            ElseIf 39 < fila.porcentajePE And fila.porcentajePE < 80 Then
                serieExistente(contSerie).Appearance.FillStyle.MainColor = Color.Yellow
                serieExistente(contSerie).Appearance.FillStyle.SecondColor = Color.Gold
                serieExistente.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contSerie = contSerie + 1
            ElseIf 79 < fila.porcentajePE And fila.porcentajePE < 100.01 Then
                serieExistente(contSerie).Appearance.FillStyle.MainColor = Color.LightGreen
                serieExistente(contSerie).Appearance.FillStyle.SecondColor = Color.Green
                serieExistente.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contSerie = contSerie + 1
            End If

            ' Axis labels are added in row order, the same order as the bars, so each category id
            ' sits under its own bar.
            Me.Chart1.PlotArea.XAxis.AddItem(CStr(fila.idCategoriaRiesgo))
        Next
        ' Label placement is fixed by hand, 5 units down, and AutoScale is off so the axis shows
        ' only the items added above.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5.0!
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Me.Chart1.Series.Add(serieExistente)

        serieResiduales = New ChartSeries
        serieResiduales.Name = My.Resources.Idioma.RiesgoResidual
        serieResiduales.Type = ChartSeriesType.Bar
        ' Residual bars share one fill and get no percentage banding.
        serieResiduales.Appearance.FillStyle.MainColor = Color.Snow
        serieResiduales.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serieResiduales.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serieResiduales.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieResiduales.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.OutEnd
        
        ' A second pass over the same rows gives the residual series the same order as the
        ' existing series and the axis labels. Each category then shows its two bars side by side.
        For Each fila In perfilRiesgoMonitoreo.TblRiesgoAmenazaEstudio
            serieResiduales.AddItem(fila.porcentajeRR, CStr(fila.porcentajeRR))
        Next

        Me.Chart1.Series.Add(serieResiduales)
    End Sub
End Class
