' Builds a two-series bar chart comparing, for each organizational area of the company in
' IdEmpresa, the porcentajePE and porcentajeRR values returned by the consolidated residual risk
' service. When Chart1 asks for data, the handler clears the chart, adds one PE bar per row
' coloured by percentage band, and puts a shortened area name on the X axis. It then adds a
' second, uniformly coloured series of RR values from the same rows. IdEmpresa must be set before
' rendering, because the handler passes it to the service query.
Imports c = Telerik.Reporting.Charting.Styles
Imports f = Telerik.Reporting.Charting
Imports System.Drawing

Partial Public Class ReporteGraficaConsolidadoGralRRArea
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Company id passed to the service; stays 0 if the property is never set.
    ''' </summary>
    Private _idEmpresa As Integer

#Region "Propiedades"

    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property

#End Region

#Region "Metodos publicos"
    ''' <summary>
    ''' Returns localized caption text from the resource file, for use in report expressions.
    ''' </summary>
    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreasOrganizacionales

    End Function
#End Region

#Region "Metodos publicos"

    Public Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs each time the chart needs data, so all series and axis items are rebuilt from the
    ''' service result here.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = c.AlignedPositions.Left

        Chart1.Legend.Visible = False
        Dim series1 As New f.ChartSeries

        ' Clearing first keeps a repeated data request from stacking old series or duplicate axis
        ' labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        series1.Type = f.ChartSeriesType.Bar

        series1.Appearance.LabelAppearance.Position.AlignedPosition = c.AlignedPositions.Right
        series1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series1.Appearance.LabelAppearance.LabelLocation = c.StyleSeriesItemLabel.ItemLabelLocation.Inside
        Dim servicio As LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        servicio = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim orgamizacion As LogicaNegocio.DsAreaOrganizacional
        orgamizacion = servicio.ConsultarConsolidadoRiesgoResidualGeneralPorArea(IdEmpresa)
        ' Index of the item to colour next; it is advanced only inside a colour branch.
        Dim i As Integer = 0
        Dim sCadena As String

        For Each item As LogicaNegocio.DsAreaOrganizacional.TblAreaOrganizacionalRow In orgamizacion.TblAreaOrganizacional

            series1.AddItem(item.porcentajePE)

            ' Bands: 35 goes red, 65 yellow and 90 light green; 40 or more falls to the next
            ' branch.
            If item.porcentajePE < 40 Then
                series1(i).Appearance.FillStyle.MainColor = Color.Red
                series1(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                series1.Appearance.TextAppearance.TextProperties.Color = Color.Black

                i = i + 1

            ElseIf 39 < item.porcentajePE And item.porcentajePE < 80 Then
                series1(i).Appearance.FillStyle.MainColor = Color.Yellow
                series1(i).Appearance.FillStyle.SecondColor = Color.Gold
                series1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            ElseIf 79 < item.porcentajePE And item.porcentajePE < 100.01 Then
                series1(i).Appearance.FillStyle.MainColor = Color.LightGreen
                series1(i).Appearance.FillStyle.SecondColor = Color.Green
                series1.Appearance.TextAppearance.TextProperties.Color = Color.Black

                i = i + 1
            End If
            ' Abbreviates the area name, e.g. "Gestion de Calidad" gives " Gest Cali": only the
            ' first four space-separated tokens are checked, words of four characters or fewer are
            ' left out, and longer ones are cut to four.
            Dim strSubString As String = item.nombreArea
            Dim _concatenacion As String = ""
            Dim strArray As String() = Split(strSubString)
            For j As Integer = 0 To strArray.Length - 1
                If strArray(j) = "" Then
                Else
                    If j < 4 Then
                        If strArray(j).Count > 4 Then
                            sCadena = strArray(j).Remove(4)
                            _concatenacion = _concatenacion & " " & sCadena
                        End If

                    End If

                End If
            Next

            ' One label per row, added in the same order as the bars, so each label sits under its
            ' own bar.
            Chart1.PlotArea.XAxis.AddItem(_concatenacion)

        Next
        Chart1.Series.Add(series1)

        Dim series As New f.ChartSeries

        series.Type = f.ChartSeriesType.Bar

        series.Appearance.FillStyle.MainColor = Color.Snow
        series.Appearance.FillStyle.SecondColor = Color.AliceBlue
        series.Appearance.LabelAppearance.Position.AlignedPosition = c.AlignedPositions.Right
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series.Appearance.LabelAppearance.LabelLocation = c.StyleSeriesItemLabel.ItemLabelLocation.Inside

        ' Reads the same table in the same order, so each RR bar lines up with its PE bar and
        ' label.
        For Each item As LogicaNegocio.DsAreaOrganizacional.TblAreaOrganizacionalRow In orgamizacion.TblAreaOrganizacional

            series.AddItem(item.porcentajeRR)

        Next

        ' Fixed label layout: labels are rotated 290 degrees and pushed 20 units down so long
        ' names don't overlap.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomLeft
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(series)

    End Sub
#End Region

End Class
