' Builds a bar chart of how many threats fall in each loss range for one company, area and level,
' filling it only when the chart asks for data. The four id properties must be set before
' rendering. They choose which consolidated residual-risk query runs and which colour the bars
' get. Each returned range row becomes one x-axis label paired with one bar.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo

Partial Public Class ReporteGraficaPerfilRiesgoRRPorAreaRangosPerdida
    Inherits Telerik.Reporting.Report

#Region "PROPIEDADES"
    Public Property IdEmpresa As Integer

    Public Property IdArea As Integer

    Public Property IdNivel As Integer

    ''' <summary>
    ''' Zero selects the query without a macroprocess type; any other value sends all four ids
    ''' through a one-row parameter dataset.
    ''' </summary>
    Public Property IdTipoMacroproceso As Integer

    ''' <summary>
    ''' Shared, so it can be called without a report instance; it returns the localized threat-count
    ''' caption.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function Rango() As String
        Return My.Resources.Idioma.RangoPerdida
    End Function
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Telerik Report Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Clears the series and x-axis items first, so that a repeated data request does not stack old
    ''' bars and labels onto the new ones.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim s1 As Telerik.Reporting.Charting.ChartSeries
        s1 = New Telerik.Reporting.Charting.ChartSeries

        s1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar


        Dim servicioConsolidado As IConsolidadoRiesgoResidual
        servicioConsolidado = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim dsRangos As DsRangoPerdidaEstudio

        If (IdTipoMacroproceso <> 0) Then

            Dim parametros As New DsRangoPerdidaEstudio
            ' The new row must be added to the table before row 0 can be indexed below.
            parametros.TblRangoPerdidaEstudio.AddTblRangoPerdidaEstudioRow(parametros.TblRangoPerdidaEstudio.NewTblRangoPerdidaEstudioRow)
            parametros.TblRangoPerdidaEstudio(0).idEmpresa = IdEmpresa
            parametros.TblRangoPerdidaEstudio(0).idArea = IdArea
            parametros.TblRangoPerdidaEstudio(0).idNivel = IdNivel
            parametros.TblRangoPerdidaEstudio(0).idTipoMacroproceso = IdTipoMacroproceso

            dsRangos = servicioConsolidado.ConsultarRangosDePerdidaPorNivelRRAreaPorTipoProceso(parametros)

        Else

            dsRangos = servicioConsolidado.ConsultarRangosDePerdidaPorNivelRRArea(IdEmpresa, IdArea, IdNivel)
        End If


        Dim contamenazasREal As Integer

        contamenazasREal = 0

        ' Labels and values are added in the same order, so the nth label names the nth bar; a
        ' null total plots as 0, labelled like "0-100" rather than "0 - 100".
        For Each drRango As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsRangos.TblRangoPerdidaEstudio
            If drRango.IstotalAmenazasPorNivelNull Then
                s1.AddItem(0)
                Chart1.PlotArea.XAxis.AddItem(drRango.valorInicial & "-" & drRango.valorFinal)

            Else
                Chart1.PlotArea.XAxis.AddItem(drRango.valorInicial & " - " & drRango.valorFinal)
                s1.AddItem(drRango.totalAmenazasPorNivel)
            End If


        Next


        ' Level 1 is red, level 2 is yellow, and any other value, including 0, is green.
        If IdNivel = 1 Then
            s1.Appearance.FillStyle.MainColor = Color.Red
            s1.Appearance.FillStyle.SecondColor = Color.DarkRed
        ElseIf IdNivel = 2 Then
            s1.Appearance.FillStyle.MainColor = Color.Yellow
            s1.Appearance.FillStyle.SecondColor = Color.Yellow
        Else
            s1.Appearance.FillStyle.MainColor = Color.Green
            s1.Appearance.FillStyle.SecondColor = Color.DarkGreen
        End If

        ' With auto scale off, the axis shows the range labels added in the loop instead of a
        ' generated scale.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 270


        Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Text = My.Resources.Idioma.CantidadDeAmenazas
        Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Text = My.Resources.Idioma.RangoPerdida
        Chart1.Series.Add(s1)
    End Sub


End Class
