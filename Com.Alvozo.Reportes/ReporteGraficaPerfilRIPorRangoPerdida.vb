' Draws a bar chart of threat counts per loss range for one inherent-risk level. The public Id
' properties act as filters and must be set before the chart asks for data, because the
' NeedDataSource handler reads them there. The handler picks one service query from whichever Ids
' are non-zero. It then turns each returned row into an x-axis range label plus a bar value, and
' colors the single series according to the level.
Imports System.Drawing
Imports Telerik.Reporting
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaPerfilRIPorRangoPerdida
    Inherits Report
    ''' <summary>
    ''' The level is passed to every query and also picks the series colors; only values 1 to 4 get
    ''' custom colors, and any other value keeps the default fill.
    ''' </summary>
    Public Property IdNivel() As Integer
    Public Property IdTipoProceso As Integer
    Public Property IdEstudio As Integer
    Public Property IdCategoria As Integer
    Public Property IdArea As Integer

    ''' <summary>
    ''' These return localized label text from the resource file; being Shared, they need no report
    ''' instance.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function Rango() As String
        Return My.Resources.Idioma.RangoPerdida
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopLeft
        Chart1.Legend.Visible = False

        Dim s1 As New Charting.ChartSeries
        s1.Type = Charting.ChartSeriesType.Bar
        Dim servicio As IConsolidadoRiesgoInherente = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente), IConsolidadoRiesgoInherente)
        Dim dsRangosPerdida As New DsRangoPerdidaEstudio
        ' A study Id takes precedence over a category Id, which takes precedence over an area Id.
        ' IdTipoProceso only changes the category and area queries, because both branches make the
        ' same study call. If all three Ids are zero, the empty dataset created above is kept and
        ' no bars are drawn.
        If IdTipoProceso <> 0 Then
            If IdEstudio <> 0 Then
                dsRangosPerdida = servicio.ConsultarRangosDePerdidaPorNivelRiesgoInherenteProceso(IdEstudio, IdNivel)
            Else
                If IdCategoria <> 0 Then
                    dsRangosPerdida = servicio.ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteCategoria(IdCategoria, IdNivel, IdTipoProceso)
                ElseIf IdArea <> 0 Then
                    dsRangosPerdida = servicio.ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteArea(IdArea, IdNivel, IdTipoProceso)
                End If
            End If
        Else
            If IdEstudio <> 0 Then
                dsRangosPerdida = servicio.ConsultarRangosDePerdidaPorNivelRiesgoInherenteProceso(IdEstudio, IdNivel)
            Else

                If IdCategoria <> 0 Then
                    dsRangosPerdida = servicio.ConsultarRangosDePerdidaPorNivelRiesgoInherenteCategoria(IdCategoria, IdNivel)
                ElseIf IdArea <> 0 Then
                    dsRangosPerdida = servicio.ConsultarRangosDePerdidaPorNivelRiesgoInherenteArea(IdArea, IdNivel)
                End If

            End If

        End If
        ' Clearing first means a repeated data request does not append to items left from an
        ' earlier pass.
        Chart1.PlotArea.XAxis.Clear()
        Chart1.Series.Clear()
        ' Each row adds one label and one value in the same order, so label i matches bar i. For
        ' example, valorInicial 100 and valorFinal 500 give the label "100 - 500".
        For Each filRango As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsRangosPerdida.TblRangoPerdidaEstudio.Rows
            Chart1.PlotArea.XAxis.AddItem(CStr(filRango.valorInicial) & " - " & CStr(filRango.valorFinal))
            s1.AddItem(CDbl(filRango.totalAmenazasPorNivel))
        Next
        Select Case IdNivel
            Case 1
                s1.Appearance.FillStyle.MainColor = Color.Red
                s1.Appearance.FillStyle.SecondColor = Color.DarkRed
            Case 2
                s1.Appearance.FillStyle.MainColor = Color.Yellow
                s1.Appearance.FillStyle.SecondColor = Color.Yellow
            Case 3
                s1.Appearance.FillStyle.MainColor = Color.Green
                s1.Appearance.FillStyle.SecondColor = Color.DarkGreen
            Case 4
                s1.Appearance.FillStyle.MainColor = Color.Orange
                s1.Appearance.FillStyle.SecondColor = Color.DarkOrange
        End Select
        ' With AutoScale off, the axis shows the range labels added above instead of generated
        ' numeric ticks; the 270° rotation stands those labels vertically.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Charting.Styles.ChartAxisVisibility.Show
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 270
        Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Text = My.Resources.Idioma.CantidadDeAmenazas
        Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Text = My.Resources.Idioma.RangoPerdida
        Chart1.Series.Add(s1)
    End Sub
End Class
