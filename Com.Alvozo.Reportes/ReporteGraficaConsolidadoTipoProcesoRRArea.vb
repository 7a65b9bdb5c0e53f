' A Telerik report whose chart, when it raises NeedDataSource, fetches per-area consolidated
' figures for the company and macroprocess type held in the two properties. It then draws two bar
' series from the same rows. The first plots porcentajePE per area, with each bar colored by band.
' The second plots porcentajeRR with one uniform fill. Shortened area names become the x-axis
' labels, so both properties must be set before the chart requests data.
Imports Com.Alvozo.LogicaNegocio


Partial Public Class ReporteGraficaConsolidadoTipoProcesoRRArea
    Inherits Telerik.Reporting.Report

#Region "PROPIEDADES"
    Dim _idEmpresa As Int32
    ''' <summary>
    ''' The company id and the IdTipoMacroproceso value below are passed unchanged to the
    ''' residual-risk service when the chart builds its data.
    ''' </summary>
    Public Property IdEmpresa() As Int32
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Int32)
            _idEmpresa = value
        End Set
    End Property

    Dim _idTipoMacroproceso As Int32
    Public Property IdTipoMacroproceso() As Int32
        Get
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Int32)
            _idTipoMacroproceso = value
        End Set
    End Property


#End Region'PROPIEDADES

#Region "UDF"

    ''' <summary>
    ''' Shared, so this localized text can be read without a report instance.
    ''' </summary>
    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreasOrganizacionales
    End Function

#End Region


    Sub New()
        ' Esta llamada requerida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim serie1 As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing the series and axis items first means that a repeated data request rebuilds the
        ' chart instead of appending duplicate bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serie1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black

        serie1.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        Dim cadena As String
        Dim servicio As LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual), ConsolidadoRiesgo.IConsolidadoRiesgoResidual)

        Dim dsDatos As DsAreaOrganizacional = servicio.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(IdEmpresa, IdTipoMacroproceso)
        Dim palabra As String
        Dim j As Int32 = 0
        ' The variable j indexes the item just added, and it advances only when one of the bands
        ' below applies. In effect the bands are below 40 red, 40 up to below 80 yellow, and 80 up
        ' to below 100.01 green. For example, 65 falls in the yellow band.
        For Each tblvalores As DsAreaOrganizacional.TblAreaOrganizacionalRow In dsDatos.TblAreaOrganizacional
            serie1.AddItem(tblvalores.porcentajePE)

            If tblvalores.porcentajePE < 40 Then
                serie1.Item(j).Appearance.FillStyle.MainColor = Color.Red
                serie1.Item(j).Appearance.FillStyle.SecondColor = Color.DarkRed
                serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                j = j + 1
            ElseIf 39 < tblvalores.porcentajePE And tblvalores.porcentajePE < 80 Then
                serie1.Item(j).Appearance.FillStyle.MainColor = Color.Yellow
                serie1.Item(j).Appearance.FillStyle.SecondColor = Color.Gold
                serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                j = j + 1
            ElseIf 79 < tblvalores.porcentajePE And tblvalores.porcentajePE < 100.01 Then

                serie1.Item(j).Appearance.FillStyle.MainColor = Color.LightGreen
                serie1.Item(j).Appearance.FillStyle.SecondColor = Color.Green
                serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                j = j + 1

            End If

            ' The label keeps only the first four tokens (i < 4). Each token longer than four
            ' characters is cut to its first four, and shorter tokens are dropped. "Gerencia de
            ' Recursos Humanos" gives " Gere Recu Huma", with a leading space. Empty tokens from
            ' repeated spaces are skipped but still count toward the four.
            cadena = ""
            Dim sep As String = tblvalores.nombreArea
            Dim arrSep() As String = Split(sep)
            For i As Integer = 0 To arrSep.Length - 1
                If arrSep(i) <> "" Then
                    If i < 4 Then

                        If arrSep(i).Count > 4 Then
                            palabra = arrSep(i).Remove(4)
                            cadena = cadena + " " + palabra
                        End If


                    End If
                End If
            Next

            ' One axis label is added per row, in row order, so labels line up with the bars of
            ' both series.
            Chart1.PlotArea.XAxis.AddItem(cadena)
        Next

        Chart1.Series.Add(serie1)

        ' The second series iterates the same table in the same order, so each porcentajeRR bar
        ' pairs with the porcentajePE bar of the same area.
        serie1 = New Telerik.Reporting.Charting.ChartSeries
        serie1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie1.Appearance.FillStyle.MainColor = Color.Snow
        serie1.Appearance.FillStyle.SecondColor = Color.AliceBlue

        serie1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie1.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        For Each tblvalores As DsAreaOrganizacional.TblAreaOrganizacionalRow In dsDatos.TblAreaOrganizacional
            serie1.AddItem(tblvalores.porcentajeRR)
        Next

        Chart1.PlotArea.XAxis.AutoScale = False
        ' The labels use a fixed position 20 units down and are rotated 290 degrees, which sets
        ' how the shortened names sit under the bars.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' Added after the PE series, so RR is the second series in each area's group.
        Chart1.Series.Add(serie1)
    End Sub




End Class
