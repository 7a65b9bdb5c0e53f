Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

''' <summary>
''' Chart report of control compliance per risk scenario for one audit plan. Set IdPlanAuditoria
''' before rendering, because the chart data is queried with it.
''' </summary>
Public Class ReporteGraficaCumplControlPorEscenario
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Chart1 is declared WithEvents so that the Handles Chart1.NeedDataSource clause further down
    ''' attaches when InitializeComponent assigns the chart.
    ''' </summary>
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents Chart1 As Telerik.Reporting.Chart

    Dim _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property


    ''' <summary>
    ''' If the property is never set, the Integer default 0 is what the chart query receives.
    ''' </summary>
    Dim _idPlanAuditoria As Integer
    Public Property IdPlanAuditoria() As Integer
        Get
            Return _idPlanAuditoria
        End Get
        Set(ByVal value As Integer)
            _idPlanAuditoria = value
        End Set
    End Property


    ''' <summary>
    ''' InitializeComponent must run first. Until it does, the section, text box and chart fields
    ''' are Nothing and the chart's data handler is not attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the telerik Reporting Designer
    'It can be modified using the telerik Reporting Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim ChartMarginsTitle2 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim Corners2 As Telerik.Reporting.Charting.Styles.Corners
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaCumplControlPorEscenario))
        Dim ChartMargins2 As Telerik.Reporting.Charting.Styles.ChartMargins
        Corners2 = New Telerik.Reporting.Charting.Styles.Corners
        ChartMargins2 = New Telerik.Reporting.Charting.Styles.ChartMargins
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection
        Me.DetailSection1 = New Telerik.Reporting.DetailSection
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection
        Me.TextBox5 = New Telerik.Reporting.TextBox
        Me.TextBox8 = New Telerik.Reporting.TextBox
        Me.Chart1 = New Telerik.Reporting.Chart
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(8.341269493103027R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox5, Me.TextBox8, Me.Chart1})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Name = "PageFooterSection1"
        '
        'TextBox5
        '
        Me.TextBox5.Angle = 270
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.026455026119947433R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.06772490590810776R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.559059143066406R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox5.Style.Font.Bold = False
        Me.TextBox5.Style.Font.Italic = False
        Me.TextBox5.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox5.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox5.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox5.Value = "=CumplPE()"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7142857313156128R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.660317420959473R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.120436668395996R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5203354358673096R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox8.Style.Font.Italic = True
        Me.TextBox8.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox8.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox8.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox8.Value = "=Escenario()"
        '
        'Chart1
        '
        Me.Chart1.BitmapResolution = 96.0!
        ChartMarginsTitle2.Bottom = CType(resources.GetObject("ChartMarginsTitle2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Left = CType(resources.GetObject("ChartMarginsTitle2.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Right = CType(resources.GetObject("ChartMarginsTitle2.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Top = CType(resources.GetObject("ChartMarginsTitle2.Top"), Telerik.Reporting.Charting.Styles.Unit)
        CType(Me.Chart1.ChartTitle.Appearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Dimensions.Margins = ChartMarginsTitle2
        CType(Me.Chart1.ChartTitle.Appearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Me.Chart1.ChartTitle.Appearance.Visible = False
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart1.ChartTitle.Visible = False
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.IntelligentLabelsEnabled = True
        CType(Me.Chart1.Legend.Appearance, Telerik.Reporting.Charting.Styles.Style).Border.Color = System.Drawing.Color.Black
        Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7142857313156128R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.06772490590810776R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        CType(Me.Chart1.PlotArea.Appearance, Telerik.Reporting.Charting.Styles.Style).Border.Color = System.Drawing.Color.Gray
        Corners2.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners2.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners2.RoundSize = 6
        Corners2.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners2.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Round
        Me.Chart1.PlotArea.Appearance.Corners = Corners2
        ChartMargins2.Bottom = CType(resources.GetObject("ChartMargins2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Left = CType(resources.GetObject("ChartMargins2.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Right = CType(resources.GetObject("ChartMargins2.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Top = CType(resources.GetObject("ChartMargins2.Top"), Telerik.Reporting.Charting.Styles.Unit)
        CType(Me.Chart1.PlotArea.Appearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Dimensions.Margins = ChartMargins2
        Me.Chart1.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        Me.Chart1.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
        CType(Me.Chart1.PlotArea.Appearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.Auto = False
        CType(Me.Chart1.PlotArea.Appearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.X = 57.1!
        CType(Me.Chart1.PlotArea.Appearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.Y = 14.25!
        Me.Chart1.PlotArea.EmptySeriesMessage.Appearance.Visible = True
        Me.Chart1.PlotArea.EmptySeriesMessage.Visible = True
        Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.DimGray
        Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Width = 0.0!
        Me.Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.PlotArea.YAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.Black
        Me.Chart1.PlotArea.YAxis.Appearance.MinorGridLines.Width = 0.0!
        CType(Me.Chart1.PlotArea.YAxis.Appearance.MinorTick, Telerik.Reporting.Charting.Styles.StyleTick).Width = 0.0!
        Me.Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.PlotArea.YAxis2.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.120434761047363R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.559159278869629R, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'ReporteGraficaCumplControlPorEscenario
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(15.89408016204834R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Called by the "=CumplPE()" expression in TextBox5. Report expressions can only call Public
    ''' Shared functions, so keep the signature.
    ''' </summary>
    Public Shared Function CumplPE() As String
        ' The text comes from the Idioma resources, so the label follows the resource culture that
        ' applies when the expression is evaluated.
        Return My.Resources.Idioma.PorcCumplimiento
    End Function

    ''' <summary>
    ''' Called by the "=Escenario()" expression in TextBox8. Keep it Public Shared for the same
    ''' reason.
    ''' </summary>
    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenarios
    End Function

    ''' <summary>
    ''' The handler runs one query and builds two stacked series from the same rows. It then adds
    ''' both to the chart. Bars, colours and axis labels are all rebuilt on each call, so nothing
    ''' from an earlier render is reused.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource

        CType(Chart1.Legend.Appearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False
        Dim srvAAP As IAuditoriaSGR
        ' The datos variable holds the compliance series first. It is added to the chart before it
        ' is pointed at a new second series.
        Dim datos As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries
        ' NeedDataSource may fire more than once. Clearing the series and axis items stops bars
        ' and labels from piling up.
        Chart1.Series.Clear()
        ' Clearing the axis items ensures the row loop below adds the only labels on the axis.
        Chart1.PlotArea.XAxis.Clear()

        ' Both series are StackedBar100, so each bar shows compliance and residual risk as shares
        ' of their sum. For example, 60 and 40 give 60% and 40%, while 30 and 30 give 50% each.
        datos.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar100
        CType(datos.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        CType(datos.Appearance.TextAppearance, Telerik.Reporting.Charting.Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.Black
        datos.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        ' Valores de las barras
        srvAAP = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        ' Both loops read this one result set. The second series therefore has exactly as many
        ' items as the first, in the same order.
        Dim dsEstudios As DsEstudioEscenario = srvAAP.ConsultarPorcentajeCumplimientoControlesPorEscenarios(IdPlanAuditoria)
        ' AddItem appends to the end of the series, so contador is meant to index the item just
        ' added when its colours are set.
        Dim contador As Integer = 0
        For Each dr As DsEstudioEscenario.TblEstudioEscenarioRow In dsEstudios.TblEstudioEscenario
            datos.AddItem(Convert.ToDouble(dr.proteccionExistenteMonitoreo))
            ' The checks run in order, so a value of 39.5 matches this branch first and turns red.
            ' The value 80 fails the yellow check and turns green.
            If Convert.ToDouble(dr.proteccionExistenteMonitoreo) < 40 Then
                datos.Item(contador).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                datos.Item(contador).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                ' This sets the text colour for the whole series, not for one item. Every branch
                ' writes the same black.
                CType(datos.Appearance.TextAppearance, Telerik.Reporting.Charting.Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.Black
                contador += 1
            ElseIf 39 < Convert.ToDouble(dr.proteccionExistenteMonitoreo) And Convert.ToDouble(dr.proteccionExistenteMonitoreo) < 80 Then
                datos.Item(contador).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                datos.Item(contador).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                CType(datos.Appearance.TextAppearance, Telerik.Reporting.Charting.Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.Black
                contador += 1
            ElseIf 79 < Convert.ToDouble(dr.proteccionExistenteMonitoreo) And Convert.ToDouble(dr.proteccionExistenteMonitoreo) < 100.01 Then
                datos.Item(contador).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                datos.Item(contador).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                CType(datos.Appearance.TextAppearance, Telerik.Reporting.Charting.Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.Black
                contador += 1
            End If
            ' Only words longer than four letters in the first four positions are kept, cut to
            ' four letters. For example, "Robo de mercancia en transito" becomes " merc". Empty
            ' entries from double spaces still use up one of the four positions.
            Dim nombreEstudio As String = ""
            Dim estudio As String = dr.descripcionEscenario
            ' Split breaks the text on single spaces only. Tabs or other whitespace stay inside a
            ' word and count towards its length.
            Dim palabras() As String = Split(estudio, " ")
            Dim i As Integer
            Dim abreviatura As String
            For i = 0 To palabras.Length - 1
                If palabras(i) <> "" Then
                    ' The position limit applies to the index in the split array, not to the
                    ' number of words kept. A word at index 4 or later is never used.
                    If i < 4 Then
                        ' Count() here counts the characters of the string, so a five-letter word
                        ' passes and a four-letter word such as "Robo" does not.
                        If palabras(i).Count() > 4 Then
                            ' Remove(4) keeps the first four characters. Each kept piece is
                            ' prefixed with a space, so a non-empty label always starts with a
                            ' space. If no word qualifies, the label is empty.
                            abreviatura = (palabras(i)).Remove(4)
                            nombreEstudio = nombreEstudio & " " & abreviatura
                        End If
                    End If
                End If
            Next
            ' One axis label is added per row, in the same order as the bars, so each label sits
            ' under its bar.
            Chart1.PlotArea.XAxis.AddItem(nombreEstudio)
        Next
        ' The first series is added now, before datos is reassigned, so the chart keeps this
        ' object.
        Chart1.Series.Add(datos)

        'Segundo set de datos para la grafica
        datos = New Telerik.Reporting.Charting.ChartSeries
        ' The type and label settings match the first series. This lets the residual value stack
        ' in the same 100% bar as the compliance value.
        datos.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar100
        ' The residual series has one fill for all its items, unlike the per-item colours of the
        ' compliance bars.
        datos.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        datos.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        CType(datos.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        CType(datos.Appearance.TextAppearance, Telerik.Reporting.Charting.Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.Black
        datos.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside
        ' This loop reads the same rows in the same order as the first series, so item N of both
        ' series belongs to the same scenario.
        For Each dr As DsEstudioEscenario.TblEstudioEscenarioRow In dsEstudios.TblEstudioEscenario
            ' A scenario with compliance 30 and residual 70 shows a 30% segment and a 70% segment.
            datos.AddItem(Convert.ToDouble(dr.riesgoResidualMonitoreo))
        Next


        ' With AutoScale off, the axis shows the labels added above instead of generated numbers.
        Chart1.PlotArea.XAxis.AutoScale = False
        ' These label position settings sit alongside the text and rotation settings below.
        ' Together they control where the abbreviated scenario names are drawn under the bars.
        CType(Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        CType(Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.Auto = False
        CType(Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.Y = 20
        ' Rotating the labels slants each scenario abbreviation below its bar instead of laying it
        ' flat.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        ' AutoScale was already switched off above. Setting it again here leaves the same result.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        CType(Chart1.PlotArea.XAxis.Appearance.TextAppearance, Telerik.Reporting.Charting.Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.Black

        ' The residual series is added after the compliance series, so in each bar it stacks after
        ' the coloured compliance segment.
        Chart1.Series.Add(datos)

    End Sub
End Class
