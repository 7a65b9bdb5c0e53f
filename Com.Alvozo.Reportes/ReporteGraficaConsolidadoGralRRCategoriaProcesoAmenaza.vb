Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo

''' <summary>
''' Bar chart for one company, risk category and study: per threat, protection coverage
''' (porcentajePE) coloured by band, beside residual risk (porcentajeRR). Set IdEmpresa,
''' IdCategoriaRiesgo and IdEstudio before rendering, because Chart1_NeedDataSource reads them.
''' </summary>
Public Class ReporteGraficaConsolidadoGralRRCategoriaProcesoAmenaza
    Inherits Telerik.Reporting.Report

    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Declared WithEvents so Chart1_NeedDataSource can handle its NeedDataSource event through a
    ''' Handles clause.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart

    ''' <summary>
    ''' Backing fields for the three query keys. Each stays 0 until its property is set.
    ''' </summary>
    Dim _idEmpresa As Int32
    Dim _idCategoriaRiesgo As Int32
    Dim _idEstudio As Int32

    Private Sub InitializeComponent()
        Dim chartMargins4 As Telerik.Reporting.Charting.Styles.ChartMargins
        Dim chartMarginsTitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim chartPaddings1 As Telerik.Reporting.Charting.Styles.ChartPaddings = New Telerik.Reporting.Charting.Styles.ChartPaddings()
        Dim cornerType3 As Telerik.Reporting.Charting.Styles.Corners
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaConsolidadoGralRRCategoriaProcesoAmenaza))
        chartMarginsTitle1 = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
        cornerType3 = New Telerik.Reporting.Charting.Styles.Corners()
        chartMargins4 = New Telerik.Reporting.Charting.Styles.ChartMargins()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.Chart1 = New Telerik.Reporting.Chart()
        DirectCast(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(9.841270446777344R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox1, Me.txtTitulo, Me.Chart1})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Name = "PageFooterSection1"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.699999988079071R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.267724990844727R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5203354358673096R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox1.Style.Font.Italic = True
        Me.TextBox1.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox1.Value = "=Amenaza()"
        '
        'txtTitulo
        '
        Me.txtTitulo.Angle = 270.0R
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.012169288471341133R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0349208302795887R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.220434188842773R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.txtTitulo.Style.Font.Bold = False
        Me.txtTitulo.Style.Font.Italic = False
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTitulo.Value = "=PE()"
        '
        'Chart1
        '
        chartPaddings1.Bottom = CType(resources.GetObject("ChartPaddings1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.Appearance.Dimensions.Paddings = chartPaddings1
        Me.Chart1.BitmapResolution = 96.0!
        chartMarginsTitle1.Bottom = CType(resources.GetObject("ChartMarginsTitle1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartMarginsTitle1.Left = CType(resources.GetObject("ChartMarginsTitle1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartMarginsTitle1.Right = CType(resources.GetObject("ChartMarginsTitle1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartMarginsTitle1.Top = CType(resources.GetObject("ChartMarginsTitle1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.ChartTitle.Appearance.Dimensions.Margins = chartMarginsTitle1
        Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Me.Chart1.ChartTitle.Appearance.Visible = False
        '
        'Me.Chart1.ChartTitle.TextBlock
        '
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart1.ChartTitle.Visible = False
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.IntelligentLabelsEnabled = True
        Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.699999988079071R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0349208302795887R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
        cornerType3.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Bevel
        cornerType3.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Bevel
        cornerType3.RoundSize = 6
        cornerType3.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Bevel
        cornerType3.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Bevel
        Me.Chart1.PlotArea.Appearance.Corners = cornerType3
        chartMargins4.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartMargins4.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartMargins4.Right = CType(resources.GetObject("ChartMargins1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartMargins4.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = chartMargins4
        Me.Chart1.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        Me.Chart1.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
        Me.Chart1.PlotArea.Appearance.Position.Auto = False
        Me.Chart1.PlotArea.Appearance.Position.X = 42.4!
        Me.Chart1.PlotArea.Appearance.Position.Y = 17.4!
        Me.Chart1.PlotArea.EmptySeriesMessage.Appearance.Visible = True
        Me.Chart1.PlotArea.EmptySeriesMessage.Visible = True
        Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.DimGray
        Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Width = 0.0!
        '
        'Me.Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Appearance
        '
        Me.Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.PlotArea.YAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.Black
        Me.Chart1.PlotArea.YAxis.Appearance.MinorGridLines.Width = 0.0!
        Me.Chart1.PlotArea.YAxis.Appearance.MinorTick.Width = 0.0!
        '
        'Me.Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Appearance
        '
        Me.Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        '
        'Me.Chart1.PlotArea.YAxis2.AxisLabel.TextBlock.Appearance
        '
        Me.Chart1.PlotArea.YAxis2.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.220434188842773R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Style.BackgroundColor = System.Drawing.Color.White
        '
        'ReporteGraficaConsolidadoGralRRCategoriaProcesoAmenaza
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(14.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Passed as the first argument of the consolidated residual risk query in
    ''' Chart1_NeedDataSource. IdCategoriaRiesgo and IdEstudio follow as the second and third
    ''' arguments.
    ''' </summary>
    Public Property IdEmpresa() As Int32
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Int32)
            _idEmpresa = value
        End Set
    End Property
    Public Property IdCategoriaRiesgo() As Int32
        Get
            Return _idCategoriaRiesgo
        End Get
        Set(ByVal value As Int32)
            _idCategoriaRiesgo = value
        End Set
    End Property
    Public Property IdEstudio() As Int32
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Int32)
            _idEstudio = value
        End Set
    End Property
    ''' <summary>
    ''' Public Shared so the report expressions "=PE()" and "=Amenaza()" can call it as a user
    ''' function. Renaming it breaks those text boxes.
    ''' </summary>
    Public Shared Function PE() As String
        ' The text comes from the Idioma resource set, so it follows the resource culture in
        ' effect when the report renders.
        Return My.Resources.Idioma.ProteccionExistente
    End Function
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenazas
    End Function

    ''' <summary>
    ''' InitializeComponent must run here, before rendering, because it creates Chart1 and the text
    ''' boxes that the event handler and the expressions use.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Telerik Reporting Designer and is not modified by the Telerik Reporting Designer or the Telerik Reporting Converter.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Builds the chart at render time. It fetches one table from the service and turns each row
    ''' into a coloured PE bar and a short axis label. It then adds a second series of RR bars from
    ''' the same rows.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        ' With the legend hidden, the two series are told apart only by colour and position.
        Chart1.Legend.Visible = False
        Dim chartSerie As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing first means that if the event fires again, it does not stack old series and
        ' axis labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        ' Both series use this bar setup, with item labels drawn inside each bar, aligned to its
        ' bottom, in black.
        chartSerie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        chartSerie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        chartSerie.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
        chartSerie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        ' The service is looked up by key through the locator on every call, not kept in a field.
        Dim MiServicioCR As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim consolidadoRiesgoInherente As LogicaNegocio.DsRiesgoAmenazaEstudio = MiServicioCR.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProcesoAndAmenaza(Me.IdEmpresa, Me.IdCategoriaRiesgo, Me.IdEstudio)
        ' Index of the bar just added for the current row. The band branches colour that item and
        ' then advance the index.
        Dim colorIndex As Int32 = 0
        ' Token index in the label loop. It is compared with 4 so that only the first four split
        ' tokens are used.
        Dim n As Int32
        For Each s As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In consolidadoRiesgoInherente.TblRiesgoAmenazaEstudio
            chartSerie.AddItem(s.porcentajePE)
            ' The bands are tested in order, so the overlaps go to the earlier band. For example,
            ' 39.5 is red, 79.5 is yellow, 80 to below 100.01 is green.
            If s.porcentajePE < 40 Then
                chartSerie.Item(colorIndex).Appearance.FillStyle.MainColor = Drawing.Color.Red
                chartSerie.Item(colorIndex).Appearance.FillStyle.SecondColor = Drawing.Color.DarkRed
                ' This sets the text colour for the whole series, not only this bar. It is the
                ' same black already set before the loop.
                chartSerie.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                colorIndex += 1
            Else
                If 39.0 < s.porcentajePE And s.porcentajePE < 80 Then
                    chartSerie.Item(colorIndex).Appearance.FillStyle.MainColor = Drawing.Color.Yellow
                    chartSerie.Item(colorIndex).Appearance.FillStyle.SecondColor = Drawing.Color.Gold
                    chartSerie.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                    colorIndex += 1
                Else
                    ' The upper bound of 100.01 lets a value of exactly 100 fall in the green
                    ' band.
                    If 79 < s.porcentajePE And s.porcentajePE < 100.01 Then
                        chartSerie.Item(colorIndex).Appearance.FillStyle.MainColor = Drawing.Color.LightGreen
                        chartSerie.Item(colorIndex).Appearance.FillStyle.SecondColor = Drawing.Color.Green
                        chartSerie.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                        colorIndex += 1
                    End If
                End If
            End If

            ' The label keeps only the first four space-split tokens, counting empty ones from
            ' double spaces. Tokens of four characters or fewer are dropped, longer ones are cut
            ' to four, and each is prefixed by a space. For example, "Robo de equipo informatico"
            ' gives " equi info".
            Dim cadena As String = ""
            Dim str As String
            Dim frase As String
            Dim delimitador() As String
            frase = s.descripcionAmenaza
            ' Splitting on a single space returns an empty string between two adjacent spaces. The
            ' next test skips that token, but n still counts it.
            delimitador = Split(frase, " ")
            For n = 0 To delimitador.Length - 1
                If delimitador(n) <> "" Then
                    If (n < 4) Then
                        If (Len(delimitador(n)) > 4) Then
                            str = delimitador(n).Remove(4)
                            cadena = cadena & " " & str
                        End If
                    End If
                End If
            Next
            ' One axis item is added per row, in row order, so labels line up with the bars of
            ' both series.
            Chart1.PlotArea.XAxis.AddItem(cadena)
        Next
        ' The PE series is added before the RR series, so it is the first series of the chart.
        Chart1.Series.Add(chartSerie)
        ' A fresh series object is needed, because the first one is already added to Chart1.
        chartSerie = New Telerik.Reporting.Charting.ChartSeries

        chartSerie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        ' Unlike the PE series, every RR bar shares this one fill, with no banding by value.
        chartSerie.Appearance.FillStyle.MainColor = Drawing.Color.Snow
        chartSerie.Appearance.FillStyle.SecondColor = Drawing.Color.AliceBlue
        chartSerie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        chartSerie.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
        chartSerie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        ' This walks the same table in the same order, so each RR bar pairs with its PE bar and
        ' label.
        For Each s As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In consolidadoRiesgoInherente.TblRiesgoAmenazaEstudio
            ' Only values are added here. No per-item colour is set, so colorIndex is not used in
            ' this loop.
            chartSerie.AddItem(s.porcentajeRR)
        Next

        ' With AutoScale off, the axis shows the text items added in the first loop instead of
        ' generating its own values.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Auto positioning is turned off just above, so the labels sit at this fixed offset and
        ' are drawn slanted by the 290 degree rotation.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0F
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

        ' The RR series is added last, after the axis is configured, as the chart's second series.
        Chart1.Series.Add(chartSerie)
    End Sub

End Class
