Imports System.ComponentModel
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting.Charting


''' <summary>
''' Telerik report that draws one bar per inherent risk level for a study and area. It reads bar
''' heights from the study service and bar names from the company's inherent-risk configuration.
''' IdEstudio, IdArea and IdEmpresa must be set after construction; the chart reads them in its
''' NeedDataSource handler.
''' </summary>
Public Class ReporteGraficaPerfileriesgoInherentePorAreaNivel2
    Inherits Telerik.Reporting.Report


    ''' <summary>
    ''' All three default to 0 until their properties are set.
    ''' </summary>
    Private _idEmpresa, _idEstudio, _idArea As Integer

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaPerfileriesgoInherentePorAreaNivel2))
        Dim chartmargins1 As Telerik.Reporting.Charting.Styles.ChartMargins
        Dim chartmarginstitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
        Dim chartpaddings1 As Telerik.Reporting.Charting.Styles.ChartPaddings = New Telerik.Reporting.Charting.Styles.ChartPaddings()
        Dim corners1 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners()
        Dim reportparameter4 As Telerik.Reporting.ReportParameter
        chartmargins1 = New Telerik.Reporting.Charting.Styles.ChartMargins()
        reportparameter4 = New Telerik.Reporting.ReportParameter()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.Chart1 = New Telerik.Reporting.Chart()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(9.9412698745727539R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox1, Me.txtTitulo, Me.Chart1})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.0056188106536865R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.2736444473266602R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.041270256042481R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.52033543586730957R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox1.Style.Font.Italic = True
        Me.TextBox1.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox1.Value = "=NivelRiesgo()"
        '
        'txtTitulo
        '
        Me.txtTitulo.Angle = 270.0R
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.25925895571708679R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.64699000120162964R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.220434188842773R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.txtTitulo.Style.Font.Bold = False
        Me.txtTitulo.Style.Font.Italic = False
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTitulo.Value = "=NumeroAmenazas()"
        '
        'Chart1
        '
        chartpaddings1.Bottom = CType(resources.GetObject("ChartPaddings1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.Appearance.Dimensions.Paddings = chartpaddings1
        Me.Chart1.BitmapResolution = 96.0!
        chartmarginstitle1.Bottom = CType(resources.GetObject("ChartMarginsTitle1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle1.Left = CType(resources.GetObject("ChartMarginsTitle1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle1.Right = CType(resources.GetObject("ChartMarginsTitle1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle1.Top = CType(resources.GetObject("ChartMarginsTitle1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.ChartTitle.Appearance.Dimensions.Margins = chartmarginstitle1
        Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Me.Chart1.ChartTitle.Appearance.Visible = False
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart1.ChartTitle.Visible = False
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.IntelligentLabelsEnabled = True
        Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.99999970197677612R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
        corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Round
        corners1.RoundSize = 6
        corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Round
        Me.Chart1.PlotArea.Appearance.Corners = corners1
        chartmargins1.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Right = CType(resources.GetObject("ChartMargins1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = chartmargins1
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
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.220434188842773R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Style.BackgroundColor = System.Drawing.Color.White
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Name = "PageFooterSection1"
        '
        'ReporteGraficaPerfileriesgoInherentePorAreaNivel2
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.5396826267242432R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.5396826267242432R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.5396826267242432R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.5396826267242432R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        reportparameter4.Name = "IdEmpresa"
        Me.ReportParameters.Add(reportparameter4)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(15.071629524230957R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Has no design-time series; Chart1_NeedDataSource builds the bars on each data request.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart

    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The value is also pushed into the "IdEmpresa" report parameter, which must exist
            ' when this runs; InitializeComponent adds it.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Passed with IdArea to ConsultarNivelRiesgoInherentePorArea to select the rows drawn as bars.
    ''' </summary>
    Public Property IdEstudio As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            _idEstudio = value
        End Set
    End Property

    Public Property IdArea As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal value As Integer)
            _idArea = value
        End Set
    End Property

    ''' <summary>
    ''' InitializeComponent registers the "IdEmpresa" report parameter, so the IdEmpresa setter can
    ''' only write it after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The indexer looks up the parameter by the name given in InitializeComponent, so both
        ' names must match.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Called by name from the "=NumeroAmenazas()" text box expression, so it must stay Public
    ''' Shared.
    ''' </summary>
    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function
    ''' <summary>
    ''' Called by name from the "=NivelRiesgo()" text box expression, so it must stay Public
    ''' Shared.
    ''' </summary>
    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function
    ''' <summary>
    ''' The series is rebuilt on each data request, so IdEstudio, IdArea and IdEmpresa must be
    ''' set before rendering.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Center
        ' There is only one series, so the legend is hidden.
        Chart1.Legend.Visible = False

        Dim Riesgos As Charting.ChartSeries = New Charting.ChartSeries

        ' The name would appear only in the legend, which this handler hides.
        Riesgos.Name = "Riesgos"
        Riesgos.Type = Charting.ChartSeriesType.Bar
        Riesgos.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
        Dim cfgRiesgo As IConfiguracionElementoSGR
        Dim nivel As Integer
        Dim estudio As ISistemaGestionRiesgosEtapaDos
        'riesgo inherente
        Dim riesgoInherente As DsRiesgoInherente


        Dim ArezgoInherente As DsEstudioAmenazaArea
        Dim fila As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow
        estudio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        ' Each returned row gives one bar. Its idNivel picks the label and color, and its
        ' nivelRiesgo sets the height.
        ArezgoInherente = estudio.ConsultarNivelRiesgoInherentePorArea(Me.IdEstudio, Me.IdArea)

        'riesgo inherente

        cfgRiesgo = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ' Only fixed row positions of this table are read, and only its "descripcion" column, as
        ' X-axis labels.
        riesgoInherente = cfgRiesgo.ConsultarRiesgoInherente(Me.IdEmpresa)
        ' Starts at 0 and advances once per row, so it matches the position of the current row
        ' during the loop.
        nivel = 0
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        ' The counter is both the row index and the index into Riesgos.Items, so every row
        ' must add exactly one bar, meaning its idNivel must be 1 to 4.
        For Each fila In ArezgoInherente.TblEstudioAmenazaArea.Rows
            ' Reads the row by index rather than through fila; both refer to the same row because
            ' of the counter. For example, the third row has nivel 2; if its idNivel is 3, the bar
            ' becomes Items(2) and takes its label from config row 3.
            Select Case ArezgoInherente.TblEstudioAmenazaArea.Item(nivel).idNivel
                Case 1
                    ' Each bar gets an X-axis label in the same step, so label i stays paired
                    ' with bar i.
                    Riesgos.AddItem(ArezgoInherente.TblEstudioAmenazaArea.Item(nivel).nivelRiesgo)
                    ' Level ids do not map to config rows in order: 1 uses row 0, 4 uses row
                    ' 1, 2 uses row 2, 3 uses row 3. The company's table therefore needs at
                    ' least four rows in that order.
                    Chart1.PlotArea.XAxis.AddItem(riesgoInherente.TblRiesgoInherente.Rows(0).Item("descripcion"))
                    ' Colors by level: 1 red, 4 orange, 2 yellow, 3 green.
                    Riesgos.Items(nivel).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                    Riesgos.Items(nivel).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                ' Level 2 labels come from config row 2.
                Case 2
                    Riesgos.AddItem(ArezgoInherente.TblEstudioAmenazaArea.Item(nivel).nivelRiesgo)
                    Chart1.PlotArea.XAxis.AddItem(riesgoInherente.TblRiesgoInherente.Rows(2).Item("descripcion"))
                    Riesgos.Items(nivel).Appearance.FillStyle.MainColor = System.Drawing.Color.LightYellow
                    Riesgos.Items(nivel).Appearance.FillStyle.SecondColor = System.Drawing.Color.Yellow

                Case 3
                    Riesgos.AddItem(ArezgoInherente.TblEstudioAmenazaArea.Item(nivel).nivelRiesgo)
                    Chart1.PlotArea.XAxis.AddItem(riesgoInherente.TblRiesgoInherente.Rows(3).Item("descripcion"))
                    Riesgos.Items(nivel).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                    Riesgos.Items(nivel).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green

                ' Level 4 labels come from config row 1.
                Case 4
                    Riesgos.AddItem(ArezgoInherente.TblEstudioAmenazaArea.Item(nivel).nivelRiesgo)
                    Chart1.PlotArea.XAxis.AddItem(riesgoInherente.TblRiesgoInherente.Rows(1).Item("descripcion"))
                    Riesgos.Items(nivel).Appearance.FillStyle.MainColor = System.Drawing.Color.Orange
                    Riesgos.Items(nivel).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkOrange
            End Select
            nivel = nivel + 1
        Next
        ' Automatic scaling would replace the level names added in the loop.
        Chart1.PlotArea.XAxis.AutoScale = False
        ' With Auto off and no aligned position, the labels are placed by the explicit Y offset
        ' below.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        ' Tilts level names so long descriptions don't overlap.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 315
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Charting.Styles.ChartAxisVisibility.[True]
        ' Labels are drawn in black against the plot area's white fill.
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is attached only after all bars, labels and colors are set.
        Chart1.Series.Add(Riesgos)
    End Sub
End Class
