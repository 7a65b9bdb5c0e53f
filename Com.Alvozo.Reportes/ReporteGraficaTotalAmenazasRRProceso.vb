' Fills a report bar chart with one bar per study row that the residual-risk consolidation service
' returns for the company in IdEmpresa, with each bar showing that row's total threats. The
' chart's NeedDataSource handler clears earlier series and axis items and styles the bar series.
' It then queries the service and adds one value and one shortened axis label per row. Finally it
' styles the axis and attaches the series. IdEmpresa is the only query input, so it must be set
' before the chart requests data. The two shared functions return localized caption text.
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaTotalAmenazasRRProceso
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            Me._idEmpresa = value
        End Set
    End Property

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Procesos
    End Function

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim tmpSerieData As New Telerik.Reporting.Charting.ChartSeries

        ' Clearing first keeps repeated data requests from stacking duplicate series or axis
        ' labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        '======================================================
        'CONFIGURACION DE SERIE TOTAL AMENAZAS
        tmpSerieData.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        tmpSerieData.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        tmpSerieData.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue

        tmpSerieData.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        tmpSerieData.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        tmpSerieData.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto


        Dim objConsolidadoRR As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim dsConsolidado As DsEstudio = objConsolidadoRR.ConsultarConsolidadoRiesgoResidualGeneralPorProceso(Me.IdEmpresa)
        Dim nombre As String
        Dim j As Integer
        Dim nombre_corto As String
        Dim palabras_array() As String
        Dim nombreCompleto As String

        For Each fila As DsEstudio.TblEstudioRow In dsConsolidado.TblEstudio

            ' The value and its label are added in the same pass, so bar i lines up with axis item
            ' i.
            tmpSerieData.AddItem(fila.TotalAmenazas)
            nombre = ""
            nombreCompleto = fila.nombreEstudio
            palabras_array = Split(nombreCompleto, " ")
            ' The label uses words at positions 0 to 3 of the split, which counts empty entries
            ' from double spaces. Only words longer than four characters are kept, and each is cut
            ' to its first four. For example, "Gestion de Recursos Humanos" gives " Gest Recu
            ' Huma", with a leading space.
            For j = 0 To palabras_array.Length - 1

                If palabras_array(j) <> "" Then
                    If j < 4 Then
                        If palabras_array(j).Count > 4 Then
                            nombre_corto = palabras_array(j).Remove(4)
                            nombre = nombre & " " & nombre_corto
                        End If
                    End If
                End If
            Next
            ' If no word qualifies, the bar still gets an empty label.
            Chart1.PlotArea.XAxis.AddItem(nombre)
        Next


        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Chart1.Series.Add(tmpSerieData)
    End Sub
End Class
