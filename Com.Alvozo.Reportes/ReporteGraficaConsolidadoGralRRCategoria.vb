Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Public Class ReporteGraficaConsolidadoGralRRCategoria
    Inherits Telerik.Reporting.Report
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
    ''' <summary>
    ''' Backing field for IdEmpresa. It stays 0 until the property is set, and NeedDataSource passes
    ''' whatever value it holds to the query.
    ''' </summary>
    Private _idEmpresa As Integer

    Private Sub InitializeComponent()
        Dim ChartPaddings2 As Telerik.Reporting.Charting.Styles.ChartPaddings = New Telerik.Reporting.Charting.Styles.ChartPaddings()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaConsolidadoGralRRCategoria))
        Dim ChartMarginsTitle2 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
        Dim Corners1 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners()
        Dim ChartMargins2 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection
        Me.DetailSection1 = New Telerik.Reporting.DetailSection
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection
        Me.TextBox1 = New Telerik.Reporting.TextBox
        Me.txtTitulo = New Telerik.Reporting.TextBox
        Me.Chart1 = New Telerik.Reporting.Chart
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.17354491353034973, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(9.90000057220459, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox1, Me.txtTitulo, Me.Chart1})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Name = "PageFooterSection1"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7999999523162842, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.326455116271973, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5203354358673096, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox1.Style.Font.Italic = True
        Me.TextBox1.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox1.Value = "=Categoria()"
        '
        'txtTitulo
        '
        Me.txtTitulo.Angle = 270
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.05925920233130455, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.09365101903676987, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.220434188842773, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.txtTitulo.Style.Font.Bold = False
        Me.txtTitulo.Style.Font.Italic = False
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTitulo.Value = "=PE()"
        '
        'Chart1
        '
        ChartPaddings2.Bottom = CType(resources.GetObject("ChartPaddings2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.Appearance.Dimensions.Paddings = ChartPaddings2
        Me.Chart1.BitmapResolution = 96.0!
        ChartMarginsTitle2.Bottom = CType(resources.GetObject("ChartMarginsTitle2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Left = CType(resources.GetObject("ChartMarginsTitle2.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Right = CType(resources.GetObject("ChartMarginsTitle2.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Top = CType(resources.GetObject("ChartMarginsTitle2.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.ChartTitle.Appearance.Dimensions.Margins = ChartMarginsTitle2
        Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Me.Chart1.ChartTitle.Appearance.Visible = False
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart1.ChartTitle.Visible = False
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.IntelligentLabelsEnabled = True
        Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7999999523162842, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.09365101903676987, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
        Corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners1.RoundSize = 6
        Corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Round
        Me.Chart1.PlotArea.Appearance.Corners = Corners1
        ChartMargins2.Bottom = CType(resources.GetObject("ChartMargins2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Left = CType(resources.GetObject("ChartMargins2.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Right = CType(resources.GetObject("ChartMargins2.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Top = CType(resources.GetObject("ChartMargins2.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = ChartMargins2
        Me.Chart1.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        Me.Chart1.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
        Me.Chart1.PlotArea.Appearance.Position.Auto = False
        Me.Chart1.PlotArea.Appearance.Position.X = 42.4!
        Me.Chart1.PlotArea.Appearance.Position.Y = 17.4!
        Me.Chart1.PlotArea.EmptySeriesMessage.Appearance.Visible = True
        Me.Chart1.PlotArea.EmptySeriesMessage.Visible = True
        Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.DimGray
        Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Width = 0.0!
        Me.Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.PlotArea.YAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.Black
        Me.Chart1.PlotArea.YAxis.Appearance.MinorGridLines.Width = 0.0!
        Me.Chart1.PlotArea.YAxis.Appearance.MinorTick.Width = 0.0!
        Me.Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.PlotArea.YAxis2.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.220434188842773, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Style.BackgroundColor = System.Drawing.Color.White
        '
        'ReporteGraficaConsolidadoGralRRCategoria
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(14.873544692993164, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' This is referenced by txtTitulo's "=PE()" expression, so the name must match it.
    ''' </summary>
    Public Shared Function PE() As String
        ' Supplies the localized text for the vertical title. txtTitulo is rotated 270 degrees and
        ' sits to the left of the chart.
        Return My.Resources.Idioma.ProteccionExistente()
    End Function

    ''' <summary>
    ''' This is referenced by TextBox1's "=Categoria()" expression.
    ''' </summary>
    Public Shared Function Categoria() As String
        ' Supplies the localized caption shown in TextBox1, beneath the chart.
        Return My.Resources.Idioma.Categorias()
    End Function
    ''' <summary>
    ''' Only builds the layout. IdEmpresa is set afterwards by the caller, and no data is fetched
    ''' until the chart raises NeedDataSource.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' This must be set before rendering, because NeedDataSource queries by this value.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            _idEmpresa = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds both bar series from one query. The first series holds porcentajePE, coloured by
    ''' band, with one abbreviated category label per row. The second holds porcentajeRR in a single
    ''' pale colour, so each category shows two bars.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        ' The legend is hidden here, so the bottom position set on the line above has no visible
        ' effect.
        Chart1.Legend.Visible = False
        Dim serie As Telerik.Reporting.Charting.ChartSeries
        Dim nombre As String
        Dim subseccion, pornegro As String
        serie = New Telerik.Reporting.Charting.ChartSeries()
        ' Clearing first keeps series and axis items from piling up if the event fires again.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside
        ' The service is resolved at render time, and its result depends only on the IdEmpresa
        ' value.
        Dim servicio As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim dsConsolidadoRR = servicio.ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(IdEmpresa)
        Dim contador As Integer = 0
        ' contador advances only when a band matches, so serie(contador) is the item just added
        ' only while every earlier value fell inside a band.
        For Each rowConsolidadoRiesgo As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsConsolidadoRR.TblCategoriaRiesgo
            ' The bar is added before the band checks. A value of 100.01 or more therefore still
            ' appears as a bar, keeping the series default colour.
            serie.AddItem(rowConsolidadoRiesgo.porcentajePE)
            ' The first matching branch wins, so bands are <40 red, 40 to <80 yellow, 80 to
            ' <100.01 green. For example, 39.5 is red and 79.5 is yellow.
            If rowConsolidadoRiesgo.porcentajePE < 40.0 Then
                serie(contador).Appearance.FillStyle.MainColor = Color.Red
                serie(contador).Appearance.FillStyle.SecondColor = Color.DarkRed
                ' This colour is set on the whole series, not on the item, and every branch sets
                ' it to the same black.
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contador = contador + 1
            ElseIf 39 < rowConsolidadoRiesgo.porcentajePE And rowConsolidadoRiesgo.porcentajePE < 80.0 Then
                serie(contador).Appearance.FillStyle.MainColor = Color.Yellow
                serie(contador).Appearance.FillStyle.SecondColor = Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contador = contador + 1
            ElseIf 79 < rowConsolidadoRiesgo.porcentajePE And rowConsolidadoRiesgo.porcentajePE < 100.01 Then
                serie(contador).Appearance.FillStyle.MainColor = Color.LightGreen
                serie(contador).Appearance.FillStyle.SecondColor = Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contador = contador + 1
            End If
            ' The label is rebuilt for each row. Every kept fragment is prefixed with a space, so
            ' a non-empty label starts with one.
            nombre = ""
            subseccion = rowConsolidadoRiesgo.descripcionCategoria()
            ' Only split positions 0 to 3 are used, and empty entries from repeated spaces count
            ' toward that limit. Words longer than four characters keep their first four, and
            ' shorter words are dropped. For example, "Riesgos de Seguridad Física" gives " Ries
            ' Segu Físi".
            Dim result As String() = Split(subseccion, " ")
            For a As Integer = 0 To result.Length - 1
                If result(a) <> "" Then
                    If a < 4 Then
                        ' Count is the number of characters, so a word of exactly four letters,
                        ' such as "Alta", is dropped. If every word is dropped, an empty label is
                        ' still added, which keeps labels aligned with bars.
                        If (result(a).Count) > 4 Then
                            pornegro = result(a).Remove(4)
                            nombre = nombre & " " & pornegro
                        End If
                    End If
                End If
            Next
            ' Axis items are added in row order, one per row, so each label lines up with its bar
            ' by index.
            Chart1.PlotArea.XAxis.AddItem(nombre)
        Next

        ' The first series is added before the second. Because of this order, within each category
        ' the protection bar comes before the residual bar.
        Chart1.Series.Add(serie)

        ' The variable is reused for a fresh series. The first series is already in Chart1.Series
        ' and is not affected.
        serie = New Telerik.Reporting.Charting.ChartSeries()
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = Color.Snow
        serie.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside
        ' This loop reads the same table in the same order, so each residual-risk bar sits beside
        ' its protection bar.
        For Each rowConsolidadoRiesgo As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsConsolidadoRR.TblCategoriaRiesgo

            ' One item per row, in the same order as the first series, so both series have the
            ' same item count.
            serie.AddItem(rowConsolidadoRiesgo.porcentajeRR)

        Next


        ' With AutoScale off, the axis uses the labels added in the first loop instead of
        ' generating its own.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' A fixed offset of 20 and a rotation of 290 degrees keep the slanted labels below the
        ' plot area. The plot area itself is shifted by its fixed X and Y position.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0!
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' The residual series is added last, after the axis has been configured.
        Chart1.Series.Add(serie)
    End Sub
End Class
