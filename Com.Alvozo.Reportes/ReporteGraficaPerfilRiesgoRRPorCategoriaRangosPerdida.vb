Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo

''' <summary>
''' Telerik report whose detail section holds a bar chart of threat counts per loss range. It also
''' has a rotated side title and a bottom caption, both filled by shared functions from localized
''' resources. Set the four Id properties after construction; they are read only when Chart1 raises
''' NeedDataSource.
''' </summary>
Public Class ReporteGraficaPerfilRiesgoRRPorCategoriaRangosPerdida
    Inherits Telerik.Reporting.Report
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Has no design-time series; Chart1_NeedDataSource builds one each time. The designer turns on
    ''' the empty-series message, so a query with no rows shows that message instead of bars.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart

    'NOTE: The following procedure is required by the telerik Reporting Designer
    'It can be modified using the telerik Reporting Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim ChartMargins5 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins()
        Dim ChartPaddings1 As Telerik.Reporting.Charting.Styles.ChartPaddings = New Telerik.Reporting.Charting.Styles.ChartPaddings()
        Dim Corners1 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaPerfilRiesgoRRPorCategoriaRangosPerdida))
        Dim ChartMargins6 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.Chart1 = New Telerik.Reporting.Chart()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(10.64126968383789R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtTitulo, Me.TextBox1, Me.Chart1})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Name = "PageFooterSection1"
        '
        'txtTitulo
        '
        Me.txtTitulo.Angle = 270.0R
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.012169086374342442R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.026554936543107033R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.txtTitulo.Style.Font.Bold = False
        Me.txtTitulo.Style.Font.Italic = False
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.txtTitulo.Value = "=TotalAmenazas()"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.6999998092651367R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.079465866088867R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.447089195251465R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5203354358673096R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox1.Style.Font.Italic = True
        Me.TextBox1.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox1.Value = "=Rango()"
        '
        'Chart1
        '
        ChartPaddings1.Bottom = CType(resources.GetObject("ChartPaddings1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.Appearance.Dimensions.Paddings = ChartPaddings1
        Me.Chart1.BitmapResolution = 96.0!
        ChartMargins5.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins5.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins5.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.ChartTitle.Appearance.Dimensions.Margins = ChartMargins5
        Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Me.Chart1.ChartTitle.Appearance.Visible = False
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart1.ChartTitle.Visible = False
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.IntelligentLabelsEnabled = True
        Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.6999998092651367R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.026554936543107033R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.Gray
        Corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Square
        Corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Square
        Corners1.RoundSize = 6
        Corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Square
        Corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Square
        Me.Chart1.PlotArea.Appearance.Corners = Corners1
        ChartMargins6.Bottom = CType(resources.GetObject("ChartMargins2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins6.Left = CType(resources.GetObject("ChartMargins2.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins6.Right = CType(resources.GetObject("ChartMargins2.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins6.Top = CType(resources.GetObject("ChartMargins2.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = ChartMargins6
        Me.Chart1.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        Me.Chart1.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
        Me.Chart1.PlotArea.Appearance.Position.Auto = False
        Me.Chart1.PlotArea.Appearance.Position.X = 58.3!
        Me.Chart1.PlotArea.Appearance.Position.Y = 18.85!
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
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.447089195251465R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'ReporteGraficaPerfilRiesgoRRPorCategoriaRangosPerdida
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.PageSettings.PaperSize = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(21.58730125427246R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(27.936508178710938R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(16.173545837402344R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' These filter properties default to 0 and must be set before the chart asks for its data.
    ''' </summary>
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property
    Private _idCategoriaRiesgo As Integer
    ''' <summary>
    ''' Passed to both the filtered and the unfiltered query.
    ''' </summary>
    Public Property IdCategoriaRiesgo() As Integer
        Get
            Return _idCategoriaRiesgo
        End Get
        Set(ByVal value As Integer)
            _idCategoriaRiesgo = value
        End Set
    End Property
    Private _idNivel As Integer
    ''' <summary>
    ''' Used twice: as a query filter and to pick the bar color after the loop.
    ''' </summary>
    Public Property IdNivel() As Integer
        Get
            Return _idNivel
        End Get
        Set(ByVal value As Integer)
            _idNivel = value
        End Set
    End Property
    Private _idTipoMacroproceso As Integer
    ''' <summary>
    ''' Of the four filters, only this one decides which service query runs.
    ''' </summary>
    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            _idTipoMacroproceso = value
        End Set
    End Property

    ''' <summary>
    ''' The txtTitulo expression "=TotalAmenazas()" calls this by name, so it must stay Public
    ''' Shared and keep this name.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    ''' <summary>
    ''' The TextBox1 expression "=Rango()" calls this by name, so it must stay Public Shared and
    ''' keep this name.
    ''' </summary>
    Public Shared Function Rango() As String
        Return My.Resources.Idioma.RangoPerdida
    End Function

    ''' <summary>
    ''' InitializeComponent assigns the WithEvents fields, so the Handles clause on
    ''' Chart1_NeedDataSource is wired only after this call.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Picks a query from the filter properties and turns each returned row into one bar and one X
    ''' label. It colors the whole series by IdNivel and attaches the series last.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        'se le dice que se aliniee a la derecha el legend
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        ' A single series needs no legend, so the right alignment set above has no visible effect.
        Chart1.Legend.Visible = False
        Dim servicio As IConsolidadoRiesgoResidual
        Dim barSerie As New Charting.ChartSeries
        barSerie.Type = Charting.ChartSeriesType.Bar
        ' The locator returns an object for this key, and assigning it to the interface variable
        ' requires that object to implement IConsolidadoRiesgoResidual.
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim dsPerfilRiesgoRRPorCategoria As DsRangoPerdidaEstudio
        ' An Integer compared with Nothing is compared with 0, so an IdTipoMacroproceso of 0 means
        ' no process type filter and the unfiltered query runs.
        If IdTipoMacroproceso <> Nothing Then
            Dim dt As New DsRangoPerdidaEstudio
            ' The dataset is only a carrier for the filter values: exactly one row is added so
            ' that row 0 exists before its fields are set.
            dt.TblRangoPerdidaEstudio.AddTblRangoPerdidaEstudioRow(dt.TblRangoPerdidaEstudio.NewTblRangoPerdidaEstudioRow)
            dt.TblRangoPerdidaEstudio(0).idEmpresa = IdEmpresa
            dt.TblRangoPerdidaEstudio(0).idCategoriaRiesgo = IdCategoriaRiesgo
            dt.TblRangoPerdidaEstudio(0).idNivel = IdNivel
            dt.TblRangoPerdidaEstudio(0).idTipoMacroproceso = IdTipoMacroproceso
            dsPerfilRiesgoRRPorCategoria = servicio.ConsultarRangosDePerdidaPorNivelRRCategoriaPorTipoProceso(dt)
        Else
            ' The unfiltered query takes the three ids directly, without a dataset.
            dsPerfilRiesgoRRPorCategoria = servicio.ConsultarRangosDePerdidaPorNivelRRCategoria(IdEmpresa, IdCategoriaRiesgo, IdNivel)
        End If


        Dim indice As Integer = 0
        ' Both collections are emptied so a repeated NeedDataSource does not add bars and labels
        ' on top of the previous render.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        For Each tabla As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsPerfilRiesgoRRPorCategoria.TblRangoPerdidaEstudio

            ' A null total still adds a bar of 0, so every X axis label has a matching bar in the
            ' same position.
            If tabla.IstotalAmenazasPorNivelNull Then
                barSerie.AddItem(0)
                ' This branch joins the bounds with "-" and no spaces. With valorInicial 0 and
                ' valorFinal 100, a null total gives "0-100" and a non-null one gives "0 - 100".
                Chart1.PlotArea.XAxis.AddItem(tabla.valorInicial & "-" & tabla.valorFinal)
            Else
                Chart1.PlotArea.XAxis.AddItem(tabla.valorInicial & " - " & tabla.valorFinal)
                ' The row's threat total becomes the bar height, in the same position as the label
                ' just added.
                barSerie.AddItem(tabla.totalAmenazasPorNivel)
            End If


        Next
        ' Level 1 draws red and level 2 yellow; any other value, including 0, draws green.
        If IdNivel = 1 Then
            barSerie.Appearance.FillStyle.MainColor = System.Drawing.Color.Red
            barSerie.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
        ElseIf IdNivel = 2 Then
            barSerie.Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
            ' Level 2 sets both fill colors to the same yellow.
            barSerie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Yellow
        Else
            barSerie.Appearance.FillStyle.MainColor = System.Drawing.Color.Green
            barSerie.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkGreen
        End If
        ' With AutoScale off, the X axis shows the loss range labels added in the loop instead of
        ' generated numeric ticks.
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        ' Rotating the loss-range labels by 270 degrees makes them read vertically, so adjacent
        ' ranges do not overlap.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 270
        ' Both axis titles come from the localized resources. The X title uses the same string as
        ' the Rango caption.
        Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Text = My.Resources.Idioma.CantidadDeAmenazas
        Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Text = My.Resources.Idioma.RangoPerdida

        ' The series is attached only after every item and color is set.
        Chart1.Series.Add(barSerie)

    End Sub


End Class
