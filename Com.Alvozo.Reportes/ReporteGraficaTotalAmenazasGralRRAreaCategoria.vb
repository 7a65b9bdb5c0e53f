' Telerik report that draws a bar chart of threat totals per category for one company and area.
' Callers set IdEmpresa and IdArea before rendering. When the chart asks for data, the handler
' gets a residual-risk service from the service locator, queries rows for that company and area,
' and adds one bar and one shortened category label per row in the same order. The two shared
' functions return localized resource strings.
Partial Public Class ReporteGraficaTotalAmenazasGralRRAreaCategoria
    Inherits Telerik.Reporting.Report
    Private _idEmpresa As Integer
    Private _idArea As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property
    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal value As Integer)
            _idArea = value
        End Set
    End Property

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This runs whenever the chart requests data, so it clears old series and axis items first to
    ''' keep repeated binding from doubling bars and labels.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomLeft
        Chart1.Legend.Visible = False
        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        Chart1.Series.Clear()

        Chart1.PlotArea.XAxis.Clear()

        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        serie.Appearance.FillStyle.MainColor = Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = Color.Blue

        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Center

        Dim controlador As Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual), Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual)
        ' Both ids default to 0 and are passed unchanged if never set.
        Dim datos As LogicaNegocio.DsRiesgoAmenazaEstudio = controlador.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(IdEmpresa, IdArea)
        Dim cat As String
        Dim catLimpia As String
        Dim palabra As String
        For Each riesgo As LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datos.TblRiesgoAmenazaEstudio
            ' The bar and its axis label are added in the same iteration, so the nth bar lines up
            ' with the nth label.
            serie.AddItem(riesgo.TotalAmenazas)
            catLimpia = String.Empty

            cat = riesgo.descripcionCategoria
            ' Only the first four split pieces are considered, and empty pieces from double spaces
            ' still count toward that limit. Pieces longer than four characters are cut to four,
            ' and each gets a leading space. Shorter pieces are dropped, so "Fallas de equipos
            ' electricos" becomes " Fall equi elec", and an all-short name yields an empty label.
            Dim nombreSplit As String() = Split(cat, " ")
            For j As Integer = 0 To (nombreSplit.Length - 1)
                If nombreSplit(j) <> "" Then
                    If j < 4 Then
                        If nombreSplit(j).Count > 4 Then
                            palabra = nombreSplit(j).Remove(4)
                            catLimpia = catLimpia + " " + palabra
                        End If
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(catLimpia)
        Next


        ' AutoScale is off so the axis shows the labels added above. The fixed offset and
        ' 290-degree rotation slant the labels under the bars.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(serie)

    End Sub
End Class
