' Builds this report's chart of areas for one company and one BCP monitoring. When Chart1 asks for
' data, the handler fetches area rows through the service locator and fills two series from them.
' The first series holds each area's porcentajePE, colored by range, and the second holds
' porcentajeRR. Both series and the x-axis labels come from the same rows in the same order, so
' the nth item of each series sits under the nth abbreviated area name.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP

''' <summary>
''' Clase que genera una grafica con las areas y su PE
''' </summary>
Partial Public Class ReporteGraficaPEPorArea
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Both ids feed the data query in Chart1_NeedDataSource, so they must be set before the report
    ''' renders; otherwise they stay at 0.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idMonitoreoBcp As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            _idMonitoreoBcp = value
        End Set
    End Property

    ''' <summary>
    ''' Constructor inicializa componentes
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Obtiene la leyenda que se utiiza en el reporte
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function
    ''' <summary>
    ''' Obtiene la leyenda que se utiiza en el reporte
    ''' </summary>
    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
    End Function
    ''' <summary>
    ''' Obtiene la fuente  de datos con la que se va a general el reporte
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, AlignedPositions)
        Me.Chart1.Legend.Visible = False
        Dim newSerieArea As Charting.ChartSeries = New Charting.ChartSeries
        ' Clearing the series and the axis items first keeps a repeated NeedDataSource call from
        ' stacking duplicate series and labels.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        newSerieArea.Type = CType(2, ChartSeriesType)

        newSerieArea.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, AlignedPositions)
        newSerieArea.Appearance.TextAppearance.TextProperties.Color = Color.Black
        newSerieArea.Appearance.LabelAppearance.LabelLocation = CType(0, StyleSeriesItemLabel.ItemLabelLocation)


        Dim ds As DsAreaMonitoreoBcp
        Dim monitoreoBcp As IMonitoreoBcp
        monitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        ' The returned dataset's TblAreaMonitoreoBcp rows drive both series and the axis labels.
        ds = monitoreoBcp.ConsultarProteccionExtenteDeAreasEnMonitoreoActual(IdEmpresa, IdMonitoreoBcp)
        ' i is the index of the series item being colored. It advances only inside a matched range
        ' branch.
        Dim i As Integer = 0
        For Each row As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In ds.TblAreaMonitoreoBcp
            newSerieArea.AddItem(Convert.ToDouble(row.porcentajePE))
            ' Values are banded into red, yellow and green. For example, 25 is red, 75 is yellow
            ' and 85 is green.
            If Convert.ToDouble(row.porcentajePE) < 40.0 Then
                newSerieArea(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                newSerieArea(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                ' This sets the series-wide text color, not the item's, and repeats the value set
                ' above.
                newSerieArea.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            ElseIf Convert.ToDouble(row.porcentajePE) > 39.0 And Convert.ToDouble(row.porcentajePE) < 80.0 Then
                newSerieArea(i).Appearance.FillStyle.MainColor = Color.Yellow
                newSerieArea(i).Appearance.FillStyle.SecondColor = Color.Gold
                newSerieArea.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            ElseIf Convert.ToDouble(row.porcentajePE) > 79.0 And Convert.ToDouble(row.porcentajePE) < 100.01 Then
                newSerieArea(i).Appearance.FillStyle.MainColor = Color.LightGreen
                newSerieArea(i).Appearance.FillStyle.SecondColor = Color.Green
                newSerieArea.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            End If

            ' The label is built from at most the first four space-separated tokens, counting
            ' empty ones, and keeps only words longer than four characters, cut to four. For
            ' example, "Recursos Humanos y Finanzas" gives " Recu Huma Fina", with a leading
            ' space, and "y" is dropped.
            Dim nombre As String = ""
            Dim result As String() = Split(row.nombreArea, " ")
            Dim palabrita As String
            Dim j As Integer
            For j = 0 To result.Length - 1
                If result(j) <> "" Then
                    If j < 4 Then
                        If result(j).Count > 4 Then
                            palabrita = result(j).Remove(4)
                            nombre = nombre + " " + palabrita
                        End If
                    End If
                End If
            Next
            ' One label is added per row, which pairs it with the PE item added for the same row.
            Chart1.PlotArea.XAxis.AddItem(nombre)

        Next

        Chart1.Series.Add(newSerieArea)


        ' The first series is already in Chart1.Series, so reusing the variable for the RR series
        ' leaves it intact.
        newSerieArea = New Charting.ChartSeries


        newSerieArea.Type = CType(2, ChartSeriesType)
        newSerieArea.Appearance.FillStyle.MainColor = Color.Snow
        newSerieArea.Appearance.FillStyle.SecondColor = Color.AliceBlue
        newSerieArea.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, AlignedPositions)
        newSerieArea.Appearance.TextAppearance.TextProperties.Color = Color.Black
        newSerieArea.Appearance.LabelAppearance.LabelLocation = CType(0, StyleSeriesItemLabel.ItemLabelLocation)

        ' This walks the same rows in the same order as the first loop, so the RR values align
        ' with the PE items and labels.
        For Each row As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In ds.TblAreaMonitoreoBcp
            newSerieArea.AddItem(Convert.ToDouble(row.porcentajeRR))
        Next
        ' With auto-scaling off, the axis shows the labels added per row instead of generated
        ' ticks.
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, AlignedPositions)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' The labels are placed manually, offset 20 down and rotated 290 degrees, so the
        ' abbreviated names slant under the items.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0!
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0!
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = CType(1, ChartAxisVisibility)

        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(newSerieArea)
    End Sub
End Class
