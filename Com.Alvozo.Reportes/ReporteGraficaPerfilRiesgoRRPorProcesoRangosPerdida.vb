' Builds a bar chart of how many threats fall into each loss range for one study and level,
' optionally narrowed to a macroprocess type. The caller sets the four Id properties before
' rendering. The NeedDataSource handler then fetches the ranges from the residual risk
' consolidation service. It adds one axis label and one bar per range row and colors the series by
' level.
Imports System.Drawing

''' <summary>
''' Clase de reporte para el perfil de riesgo RR por proceso rangos analisis de perdida
''' </summary>
Partial Public Class ReporteGraficaPerfilRiesgoRRPorProcesoRangosPerdida
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Returns the localized threat-count caption and needs no report instance.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    ''' <summary>
    ''' Returns the localized loss-range caption, the same resource used below as the X axis title.
    ''' </summary>
    Public Shared Function Rango() As String
        Return My.Resources.Idioma.RangoPerdida
    End Function

    ''' <summary>
    ''' Read only when the chart requests data, so it must be set before the report renders.
    ''' </summary>
    Public Property IdEmpresa As Integer
    Public Property IdEstudio As Integer
    Public Property IdNivel As Integer
    Public Property IdTipoMacroproceso As Integer
    ''' <summary>
    ''' Clears the axis and the series before filling them, so binding again does not stack old
    ''' ranges onto new ones.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False
        Dim consolidadoRiesgoServicio As LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        Dim serieRangoPerdidaRR As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries()
        serieRangoPerdidaRR.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        consolidadoRiesgoServicio = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual), LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual)
        Dim rangoPerdidaProcesoRRTablaRango As LogicaNegocio.DsRangoPerdidaEstudio

        ' For an Integer, Nothing is 0, so any non-zero macroprocess type selects the filtered
        ' query, and 0 uses the query keyed only by company, study and level.
        If (IdTipoMacroproceso <> Nothing) Then
            ' The filtered query takes its parameters as a single-row dataset instead of separate
            ' arguments.
            Dim rangoPerdidaProceso As New LogicaNegocio.DsRangoPerdidaEstudio
            rangoPerdidaProceso.TblRangoPerdidaEstudio.AddTblRangoPerdidaEstudioRow(rangoPerdidaProceso.TblRangoPerdidaEstudio.NewTblRangoPerdidaEstudioRow)
            rangoPerdidaProceso.TblRangoPerdidaEstudio(0).idEmpresa = Me.IdEmpresa
            rangoPerdidaProceso.TblRangoPerdidaEstudio(0).idEstudio = Me.IdEstudio
            rangoPerdidaProceso.TblRangoPerdidaEstudio(0).idNivel = Me.IdNivel
            rangoPerdidaProceso.TblRangoPerdidaEstudio(0).idTipoMacroproceso = Me.IdTipoMacroproceso
            rangoPerdidaProcesoRRTablaRango = consolidadoRiesgoServicio.ConsultarRangosDePerdidaPorNivelRRPorTipoProcesoProceso(rangoPerdidaProceso)
        Else
            rangoPerdidaProcesoRRTablaRango = consolidadoRiesgoServicio.ConsultarRangosDePerdidaPorNivelRRProceso(Me.IdEmpresa, Me.IdEstudio, Me.IdNivel)
        End If
        Dim j As Integer = 0
        Chart1.PlotArea.XAxis.Clear()
        Chart1.Series.Clear()
        ' Labels and bars are added in the same order, so bar n sits under label n; for example, a
        ' row 0 to 1000 with 7 threats gives the label "0 - 1000" and a bar of height 7.
        For Each filaRango As LogicaNegocio.DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In rangoPerdidaProcesoRRTablaRango.TblRangoPerdidaEstudio
            ' A range with no threat total still gets its label and a zero-height bar, so the
            ' range stays on the axis.
            If (filaRango.IstotalAmenazasPorNivelNull()) Then
                serieRangoPerdidaRR.AddItem(0)
                Chart1.PlotArea.XAxis.AddItem(CStr(filaRango.valorInicial) & "-" & CStr(filaRango.valorFinal))
            Else
                Chart1.PlotArea.XAxis.AddItem(CStr(filaRango.valorInicial) & " - " & CStr(filaRango.valorFinal))
                serieRangoPerdidaRR.AddItem(CDbl(filaRango.totalAmenazasPorNivel))
            End If
        Next

        ' Level 1 draws red, level 2 yellow, and any other level green.
        If (IdNivel = 1) Then
            serieRangoPerdidaRR.Appearance.FillStyle.MainColor = Color.Red
            serieRangoPerdidaRR.Appearance.FillStyle.SecondColor = Color.DarkRed
        Else
            If (IdNivel = 2) Then
                serieRangoPerdidaRR.Appearance.FillStyle.MainColor = Color.Yellow
                serieRangoPerdidaRR.Appearance.FillStyle.SecondColor = Color.Yellow
            Else
                serieRangoPerdidaRR.Appearance.FillStyle.MainColor = Color.Green
                serieRangoPerdidaRR.Appearance.FillStyle.SecondColor = Color.DarkGreen
            End If
        End If

        ' With auto-scaling off, the axis shows the range labels added above instead of generated
        ' numbers.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 270

        Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Text = My.Resources.Idioma.CantidadDeAmenazas
        Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Text = My.Resources.Idioma.RangoPerdida
        ' The series is attached last, after all its items and colors are set.
        Chart1.Series.Add(serieRangoPerdidaRR)
    End Sub

End Class
