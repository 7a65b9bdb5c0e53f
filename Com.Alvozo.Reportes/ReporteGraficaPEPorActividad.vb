' Builds a two-series bar chart for the company and monitoring given in IdEmpresa and
' IdMonitoreoBcp, which must be set before the chart requests data, since the handler passes them
' to the monitoring service. Each row returned adds a porcentajePE bar coloured by band, an X-axis
' label shortened from the activity description, and a plain porcentajeRR bar in a second series
' in the same row order.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Partial Public Class ReporteGraficaPEPorActividad
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Backing fields for the two query keys; left unset they stay 0 and that 0 is what the service
    ''' receives.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idMonitoreoBcp As Integer
    Public Sub New()
        InitializeComponent()
    End Sub

    Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property

    Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            _idMonitoreoBcp = value
        End Set
    End Property

    ''' <summary>
    ''' Returns localized label text from the resources; Actividad below does the same for its own
    ''' label.
    ''' </summary>
    Shared Function CumplPE() As String
        CumplPE = My.Resources.Idioma.PorcCumplimientoReq
    End Function
    Shared Function Actividad() As String
        Actividad = My.Resources.Idioma.Actividad
    End Function


    ''' <summary>
    ''' Rebuilds the chart whenever it asks for data: one coloured series, its axis labels, then a
    ''' second series.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        Chart1.Legend.Visible = False
        Dim s As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing series and axis items first keeps a repeated data request from appending a
        ' second copy of every bar and label.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        s.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        s.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        s.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        s.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside
        Dim DsTemp As Com.Alvozo.LogicaNegocio.DsActividadMonitoreo
        Dim servicioMonitoreoBcp As IMonitoreoBcp = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        DsTemp = servicioMonitoreoBcp.ConsultarProteccionExistenteDeActividadesClaveEnMonitoreoActual(Me.IdEmpresa, Me.IdMonitoreoBcp)
        ' Index of the next bar to colour in s; it only advances when a value falls in one of the
        ' three bands.
        Dim i As Integer = 0
        For Each Dr As DsActividadMonitoreo.TblActividadMonitoreoRow In DsTemp.TblActividadMonitoreo
            s.AddItem(Convert.ToDouble(Dr.porcentajePE))
            ' Bands are tested in order, so the first match wins: 39.5 turns red here, 85 skips
            ' both earlier tests and turns green, and 120 matches none and keeps the series
            ' default.
            If Convert.ToDouble(Dr.porcentajePE) < 40 Then
                s(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                s(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                ' The series-wide label colour is reset to black in every band, so it is black
                ' whichever band matched.
                s.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                i = i + 1
            Else
                If 39 < Convert.ToDouble(Dr.porcentajePE) And Convert.ToDouble(Dr.porcentajePE) < 80 Then
                    s(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                    s(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                    s.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                    i = i + 1
                Else
                    If 79 < Convert.ToDouble(Dr.porcentajePE) And Convert.ToDouble(Dr.porcentajePE) < 100.01 Then
                        s(i).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                        s(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                        s.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                        i = i + 1
                    End If
                End If
            End If
            ' The label keeps only the first four space-separated pieces, counting empty pieces
            ' from repeated spaces, and takes four characters from each piece longer than four,
            ' with a leading space; "Gestion de Nomina Mensual" becomes " Gest Nomi Mens".
            Dim textoActividad As String = ""
            Dim s1 As String = Dr.descripcionActividad
            Dim palabras As String() = Split(s1, " ")

            For j As Integer = 0 To palabras.Length - 1
                If palabras(j) <> "" Then
                    If j < 4 Then
                        If palabras(j).Count() > 4 Then
                            Dim respuesta As String = palabras(j).Remove(4)
                            textoActividad = textoActividad & " " & respuesta
                        End If
                    End If
                End If
            Next
            ' One axis item per row, so labels line up with the bars added above.
            Chart1.PlotArea.XAxis.AddItem(textoActividad)
        Next
        Chart1.Series.Add(s)

        Dim u As New Telerik.Reporting.Charting.ChartSeries
        u.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        u.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        u.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        u.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        u.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        u.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside
        ' Same rows in the same order as the first loop, so each porcentajeRR bar sits beside its
        ' porcentajePE bar.
        For Each Dr As DsActividadMonitoreo.TblActividadMonitoreoRow In DsTemp.TblActividadMonitoreo
            u.AddItem(Convert.ToDouble(Dr.porcentajeRR))
        Next
        ' Fixes the label position at Y 20 with a 290-degree rotation, then sets the axis itself
        ' to not visible.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0!
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0!
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.False
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        ' Added after s, so this series is the second one in the chart.
        Chart1.Series.Add(u)
    End Sub
End Class
