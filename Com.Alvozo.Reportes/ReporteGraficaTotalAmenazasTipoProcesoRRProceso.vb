Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting
Public Class ReporteGraficaTotalAmenazasTipoProcesoRRProceso
    Inherits Telerik.Reporting.Report

#Region " Atributos "

    ''' <summary>
    ''' Company id passed as the first argument to the residual-risk query in Chart1_NeedDataSource.
    ''' </summary>
    Private _idEmpresa As Int32
    ''' <summary>
    ''' Macroprocess-type id passed as the second argument to that same query.
    ''' </summary>
    Private _idTipoMacroproceso As Int32

#End Region

#Region " Propiedades "

    Public Property IdEmpresa() As Int32
        Get
            Return Me._idEmpresa
        End Get
        Set(value As Int32)
            Me._idEmpresa = value
        End Set
    End Property

    Public Property IdTipoMacroproceso() As Int32
        Get
            Return Me._idTipoMacroproceso
        End Get
        Set(value As Int32)
            Me._idTipoMacroproceso = value
        End Set
    End Property

#End Region

#Region "Metodos"

#Region "Publicos"

    ''' <summary>
    ''' Referenced by name from txtTitulo's "=TotalAmenazas()" expression, so renaming it breaks the
    ''' title text.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        ' Read through My.Resources, so the text follows the resource culture in effect when the
        ' report renders.
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    ''' <summary>
    ''' Referenced by name from TextBox1's "=Proceso()" expression, so renaming it breaks that
    ''' caption.
    ''' </summary>
    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Procesos
    End Function


#End Region

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Only builds the designer layout; no data is loaded here, so IdEmpresa and IdTipoMacroproceso
    ''' can still be set after construction.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Runs when the chart asks for data. It queries the consolidated residual-risk service and
    ''' builds one bar series: each TblEstudio row becomes a bar valued at TotalAmenazas, with an
    ''' abbreviated study name as the X-axis label.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Me.Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Styles.AlignedPositions)
        Me.Chart1.Legend.Visible = False


        ' Filled inside the loop but only attached to the chart at the end, after the axis labels
        ' exist.
        Dim nuevaSerie As ChartSeries = New ChartSeries()

        ' Clearing first keeps a repeated data request from stacking old series and axis labels
        ' onto the new ones.
        Me.Chart1.Series().Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        nuevaSerie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        nuevaSerie.Appearance.FillStyle.MainColor = Color.LightBlue
        nuevaSerie.Appearance.FillStyle.SecondColor = Color.Blue
        nuevaSerie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        nuevaSerie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' Value labels sit inside the bars, in the black text set above over the light blue fill.
        nuevaSerie.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside


        Dim serviceConsolidadoRR As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        ' IdEmpresa and IdTipoMacroproceso must be set before rendering; unset, both query with 0.
        Dim dsEstudios As DsEstudio = serviceConsolidadoRR.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(Me.IdEmpresa, Me.IdTipoMacroproceso)

        ' An empty table adds no bars or labels, and the chart shows its empty-series message,
        ' which is enabled in InitializeComponent.
        For Each estudio As DsEstudio.TblEstudioRow In dsEstudios.TblEstudio


            ' One bar and one axis label are added per row, in the same order, which keeps each
            ' label under its bar.
            nuevaSerie.AddItem(estudio.TotalAmenazas)
            ' Every kept word is prefixed with a space, so a non-empty label always starts with
            ' one.
            Dim nombre As String = ""
            Dim nombreEstudio As String = estudio.nombreEstudio

            Dim j As String
            Dim i As Integer
            Dim words As String()

            ' Splits on single spaces only, so tabs or other whitespace stay inside a word.
            words = Split(nombreEstudio, " ")

            ' Every piece is visited, but the check below ignores any index of 4 or more.
            For i = 0 To words.Length - 1

                ' Only the first four words are considered, and empty pieces from repeated spaces
                ' are skipped.
                If Not words(i) = "" AndAlso i < 4 Then

                    ' Words of four characters or fewer are dropped and longer ones are cut to
                    ' four. "Gestion de Recursos Humanos" gives " Gest Recu Huma".
                    If words(i).Count > 4 Then

                        ' Keeps characters 0 to 3, so "Recursos" becomes "Recu".
                        j = words(i).Remove(4)

                        nombre = nombre & " " & j

                    End If

                End If


            Next

            ' Added even when empty, so labels stay aligned with the bars.
            Me.Chart1.PlotArea.XAxis.AddItem(nombre)

        Next

        ' With AutoScale off, the axis keeps the items added in the loop instead of generating its
        ' own ticks.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Styles.AlignedPositions)
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0
        ' Slants the abbreviated names so neighbouring labels overlap less.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True

        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


        ' The chart ends up with this single series, which is also why the legend is hidden above.
        Me.Chart1.Series.Add(nuevaSerie)


    End Sub

    'NOTE: The following procedure is required by the telerik Reporting Designer
    'It can be modified using the telerik Reporting Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim ChartPaddings1 As New Telerik.Reporting.Charting.Styles.ChartPaddings()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaTotalAmenazasTipoProcesoRRProceso))
        Dim ChartMarginsTitle1 As New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
        Dim Corners1 As New Telerik.Reporting.Charting.Styles.Corners()
        Dim ChartMargins1 As New Telerik.Reporting.Charting.Styles.ChartMargins()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.Chart1 = New Telerik.Reporting.Chart()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(9.841270446777344R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Chart1, Me.txtTitulo, Me.TextBox1})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Name = "PageFooterSection1"
        '
        'Chart1
        '
        ChartPaddings1.Bottom = CType(resources.GetObject("ChartPaddings1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.Appearance.Dimensions.Paddings = ChartPaddings1
        Me.Chart1.BitmapResolution = 96.0!
        ChartMarginsTitle1.Bottom = CType(resources.GetObject("ChartMarginsTitle1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle1.Left = CType(resources.GetObject("ChartMarginsTitle1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle1.Right = CType(resources.GetObject("ChartMarginsTitle1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle1.Top = CType(resources.GetObject("ChartMarginsTitle1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.ChartTitle.Appearance.Dimensions.Margins = ChartMarginsTitle1
        Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Me.Chart1.ChartTitle.Appearance.Visible = False
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart1.ChartTitle.Visible = False
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.IntelligentLabelsEnabled = True
        Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.899999737739563R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.02655513770878315R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
        Corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Cut
        Corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Cut
        Corners1.RoundSize = CType(6, Byte)
        Corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Cut
        Corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Cut
        Me.Chart1.PlotArea.Appearance.Corners = Corners1
        ChartMargins1.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins1.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins1.Right = CType(resources.GetObject("ChartMargins1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins1.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = ChartMargins1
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
        'txtTitulo
        '
        Me.txtTitulo.Angle = 270.0R
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.21216902136802673R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.02655513770878315R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.220434188842773R, Telerik.Reporting.Drawing.UnitType.Cm))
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
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.899999737739563R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.28581428527832R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5203354358673096R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox1.Style.Font.Italic = True
        Me.TextBox1.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox1.Value = "=Proceso()"
        '
        'ReporteGraficaTotalAmenazasTipoProcesoRRProceso
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(14.946889877319336R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    ''' <summary>
    ''' Declared WithEvents so the Handles clause on Chart1_NeedDataSource can subscribe to its data
    ''' request.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
End Class
