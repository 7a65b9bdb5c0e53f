' Builds a bar chart with one bar per organizational area, showing each area's threat total for
' the company and macroprocess type held in the two properties. When the chart raises
' NeedDataSource, the handler passes those two values to the residual-risk consolidation service,
' so they must be set before the report renders. Each area row adds one bar value and one
' shortened axis label in the same pass, keeping bars and labels paired by position. The two
' shared functions return localized text from the resources.
Imports Telerik.Reporting.Charting

Partial Public Class ReporteGraficaTotalAmenazasTipoProcesoRRArea
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Company key sent to the consolidation query; it stays 0 if the property is never set.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idTipoMacroproceso As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property

    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            _idTipoMacroproceso = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the localized caption for the threat count; Area does the same for the
    ''' organizational areas caption.
    ''' </summary>
    Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function
    Shared Function Area() As String
        Return My.Resources.Idioma.AreasOrganizacionales
    End Function


    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim serieConsolidadoAmenazas As New ChartSeries

        ' Clear all data bound series before rebinding to a new set of data.
        Chart1.Series.Clear()

        'Limpiar los nombres de los xAxis
        Chart1.PlotArea.XAxis.Clear()

        serieConsolidadoAmenazas.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        'Definir el color de la barra de avance
        serieConsolidadoAmenazas.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        serieConsolidadoAmenazas.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        serieConsolidadoAmenazas.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        serieConsolidadoAmenazas.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serieConsolidadoAmenazas.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Automatic

        Dim nombre As String

        ' Resolves the residual-risk consolidation service through the service locator.
        Dim consolidado As Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim dsAreas As LogicaNegocio.DsAreaOrganizacional = consolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(IdEmpresa, IdTipoMacroproceso)
        For Each area As Com.Alvozo.LogicaNegocio.DsAreaOrganizacional.TblAreaOrganizacionalRow In dsAreas.TblAreaOrganizacional

            ' The bar value is added before its label, so item n of the series lines up with item
            ' n of the X axis.
            serieConsolidadoAmenazas.AddItem(area.TotalAmenazas)

            ' Reset for each area so labels do not carry over from the previous row.
            nombre = ""

            ' Split breaks the name on spaces, for example "Gerencia de Recursos Humanos" gives "
            ' Gere Recu Huma", with a leading space.
            Dim palabras() As String = Split(area.nombreArea)
            Dim iNombre As Integer = 0
            Dim cortaNombre As String
            For iNombre = 0 To palabras.Length - 1
                If palabras(iNombre) <> "" Then
                    ' Only the first four words are considered; later words never reach the label.
                    If iNombre < 4 Then
                        ' Words of four characters or fewer are dropped, not kept whole, so a name
                        ' made only of short words yields an empty label.
                        If palabras(iNombre).Count > 4 Then
                            cortaNombre = palabras(iNombre).Remove(4)
                            nombre = nombre & " " & cortaNombre
                        End If

                    End If

                End If
            Next

            Chart1.PlotArea.XAxis.AddItem(nombre)
        Next

        ' Automatic scaling is off so the axis shows the area labels added above.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F
        ' The labels are rotated and pushed down by a fixed 20 so the shortened names sit below
        ' the bars.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Visible
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Chart1.Series.Add(serieConsolidadoAmenazas)
    End Sub

End Class
