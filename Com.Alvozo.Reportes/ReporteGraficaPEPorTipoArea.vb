' Draws a chart for one company and one monitoring period that compares two percentages for each
' area type. The caller sets IdEmpresa and IdMonitoreoBcp before the chart requests data. When the
' chart needs data, the handler fetches the rows from the monitoring service and builds two
' series. The first series plots porcentajePE with each bar colored by its range. The second plots
' porcentajeRR in fixed colors. Both series share one x-axis whose labels are shortened from each
' area-type description.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaPEPorTipoArea
    Inherits Telerik.Reporting.Report

#Region " Atributos "
    ''' <summary>
    ''' Company key passed to the monitoring query; it must be set before the chart binds.
    ''' </summary>
    Private _idEmpresa As Integer
    ''' <summary>
    ''' Monitoring key passed to the same query together with _idEmpresa.
    ''' </summary>
    Private _idMonitoreoBcp As Integer
#End Region

#Region " Propiedades "
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            Me._idEmpresa = value
        End Set
    End Property

    Public Property IdMonitoreoBcp() As Integer
        Get
            Return Me._idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            Me._idMonitoreoBcp = value
        End Set
    End Property
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns the localized text from the Idioma resource. It is shared, so it can be read without
    ''' a report instance.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

    Public Shared Function TipoArea() As String
        Return My.Resources.Idioma.TipoArea
    End Function

    ''' <summary>
    ''' Rebuilds both series and the axis labels each time the chart asks for data.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False
        Dim serie As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries()
        ' Clears the series and axis items first so that a repeated request does not stack old
        ' items onto new ones.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serie.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        serie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)
        Dim etiqueta As String
        Dim dsTipoArea As DsTipoAreaMonitoreo
        Dim palabraCorta As String
        Dim indice, i As Integer
        Dim monitoreo As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        dsTipoArea = monitoreo.ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual(IdEmpresa, IdMonitoreoBcp)
        ' Position of the item just added to serie. It advances only when one of the color
        ' branches below runs.
        indice = 0
        Dim descripcion As String
        Dim palabras As String()
        ' Each row adds one bar and one axis label, so the bars and labels stay in row order.
        For Each fila As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In dsTipoArea.TblTipoAreaMonitoreo
            serie.AddItem(Convert.ToDouble(fila.porcentajePE))
            ' Picks the bar color from the value. For example, 35 is red, 65 is yellow and 90 or
            ' 100 is green. A value such as 39.5 is red because the first test wins.
            If Convert.ToDouble(fila.porcentajePE) < 40 Then
                serie(indice).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                serie(indice).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                indice += 1
            ElseIf 39 < Convert.ToDouble(fila.porcentajePE) And Convert.ToDouble(fila.porcentajePE) < 80 Then
                serie(indice).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                serie(indice).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                indice += 1
            ElseIf 79 < Convert.ToDouble(fila.porcentajePE) And Convert.ToDouble(fila.porcentajePE) < 100.01 Then
                serie(indice).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                serie(indice).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                indice += 1
            End If
            ' Builds the label from the first four words. Each word longer than four characters is
            ' cut to four, and shorter words are dropped. For example, "Gestion de Recursos
            ' Humanos" gives " Gest Recu Huma", with a leading space.
            etiqueta = ""
            descripcion = fila.descripcionTipoArea
            ' Splitting on a single space turns doubled spaces into empty entries, and the test
            ' below skips them.
            palabras = Split(descripcion, " ")
            For i = 0 To palabras.Length - 1
                If palabras(i) <> "" AndAlso i < 4 AndAlso palabras(i).Count() > 4 Then
                    palabraCorta = palabras(i).Remove(4)
                    etiqueta = etiqueta & " " & palabraCorta
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(etiqueta)
        Next
        Chart1.Series.Add(serie)
        ' Starts the second series, which takes porcentajeRR from the same table in the same order
        ' so that each value lines up with its label.
        serie = New Telerik.Reporting.Charting.ChartSeries()
        serie.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)
        For Each filaRR As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In dsTipoArea.TblTipoAreaMonitoreo
            serie.AddItem(Convert.ToDouble(filaRR.porcentajeRR))
        Next
        ' Turns off auto-scaling so that the labels added above are used as they are.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0!
        ' Rotates the labels and moves them down by a fixed offset so the shortened texts do not
        ' overlap.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0!
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = CType(1, Telerik.Reporting.Charting.Styles.ChartAxisVisibility)
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Chart1.Series.Add(serie)
    End Sub

End Class
