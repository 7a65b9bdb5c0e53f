Imports Telerik.Reporting.Drawing

Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles

Imports Com.Alvozo.LogicaNegocio

Public Class ReporteGraficaConsolidadoGeneralRIPorProcesosYCategoriasYAmenazas
    Inherits Telerik.Reporting.Report

    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    ''' <summary>
    ''' Chart1 has no data bound at design time. Its bars and axis labels are filled at render time
    ''' by the NeedDataSource handler further down.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
    ''' <summary>
    ''' txtTitulo is rotated 270 degrees and sized to the chart's height, so it reads as a vertical
    ''' caption beside the chart. Its text comes from the ValorRI expression.
    ''' </summary>
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaConsolidadoGeneralRIPorProcesosYCategoriasYAmenazas))
        Dim ChartMarginsTitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
        Dim Corners1 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners()
        Dim ChartMargins1 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins()
        Dim ChartPaddings1 As Telerik.Reporting.Charting.Styles.ChartPaddings = New Telerik.Reporting.Charting.Styles.ChartPaddings()
        Dim ReportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.Chart1 = New Telerik.Reporting.Chart()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(9.941269874572754, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Chart1, Me.txtTitulo, Me.TextBox1})
        Me.DetailSection1.Name = "DetailSection1"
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
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7999999523162842, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.06772490590810776, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
        Corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners1.RoundSize = 6
        Corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Round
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
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.220434188842773, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Style.BackgroundColor = System.Drawing.Color.White
        '
        'txtTitulo
        '
        Me.txtTitulo.Angle = 270.0R
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.05925920233130455, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.06772490590810776, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.220434188842773, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.txtTitulo.Style.Font.Bold = False
        Me.txtTitulo.Style.Font.Italic = False
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTitulo.Value = "=ValorRI()"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7999999523162842, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.326984405517578, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5203354358673096, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox1.Style.Font.Italic = True
        Me.TextBox1.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox1.Value = "=Amenaza()"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Name = "PageFooterSection1"
        '
        'ReporteGraficaConsolidadoGeneralRIPorProcesosYCategoriasYAmenazas
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        ReportParameter1.Name = "IdEstudioCategoria"
        ReportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(ReportParameter1)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(14.84688949584961, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Backing value for IdEstudioCategoria. It stays 0 unless a caller sets the property before
    ''' the report renders.
    ''' </summary>
    Private _idEstudioCategoria As Integer
    Public Property IdEstudioCategoria() As Integer
        Get
            Return _idEstudioCategoria
        End Get
        Set(ByVal value As Integer)
            _idEstudioCategoria = value
        End Set
    End Property

    ''' <summary>
    ''' The txtTitulo expression "=ValorRI()" calls this by name, so it must stay Public Shared and
    ''' keep its name.
    ''' </summary>
    Public Shared Function ValorRI() As String
        ' Reads the string from the Idioma resources, so the caption follows the resource culture
        ' in use.
        Return My.Resources.Idioma.ValorRI
    End Function

    ''' <summary>
    ''' The TextBox1 expression "=Amenaza()" calls this by name, so it must stay Public Shared and
    ''' keep its name.
    ''' </summary>
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenazas
    End Function

    Public Sub New()
        ' InitializeComponent builds the sections, chart styling, text boxes and report parameter,
        ' so it must run before the report is rendered.
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' The chart is built at render time from the IdEstudioCategoria property, not from the report
    ''' parameter.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Clearing series and axis items first stops a repeated render of the same instance from
        ' stacking duplicate bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        Dim levelOfDetail As String


        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.BottomRight

        ' The legend is hidden, so the position set above only takes effect if it is made visible
        ' again.
        Chart1.Legend.Visible = False

        ' A single bar series holds every row, and each row adds one bar whose value is
        ' riesgoInherente.
        Dim serie As ChartSeries = New ChartSeries


        serie.Name = "Amenazas"
        serie.Type = ChartSeriesType.Bar

        ' Default gradient colours, which stay on any bar whose colorNivel matches none of the
        ' four names below.
        serie.Appearance.FillStyle.MainColor = Color.YellowGreen
        serie.Appearance.FillStyle.SecondColor = Color.Green

        serie.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center


        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside



        ' The service comes from the locator and is queried with the property value. Bars are
        ' added in the order the dataset returns its rows.
        Dim cri As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)

        Dim ds As DsEstudioAmenaza = cri.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas(IdEstudioCategoria)
        ' i is the series index used for colouring. It counts only rows whose colour name matched.
        Dim i As Integer = 0
        Dim texto As String
        Dim texto_final As String
        Dim palabras As String() ' aqui alamcneo las palabras del texto en un arrya

        For Each tipoEstudioRow As DsEstudioAmenaza.TblEstudioAmenazaRow In ds.TblEstudioAmenaza.Rows
            serie.AddItem(tipoEstudioRow.riesgoInherente)

            ' The index i advances only for the four known level colours, so serie(i) is the bar
            ' just added only while every row carries one of them.
            Select Case tipoEstudioRow.colorNivel
                Case "rojo"
                    serie(i).Appearance.FillStyle.MainColor = Color.Red
                    serie(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                    serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i += 1
                Case "naranja"
                    serie(i).Appearance.FillStyle.MainColor = Color.Orange
                    serie(i).Appearance.FillStyle.SecondColor = Color.DarkOrange
                    serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i += 1
                Case "amarillo"
                    serie(i).Appearance.FillStyle.MainColor = Color.Yellow
                    serie(i).Appearance.FillStyle.SecondColor = Color.Gold
                    serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i += 1
                Case "verde"
                    serie(i).Appearance.FillStyle.MainColor = Color.LightGreen
                    serie(i).Appearance.FillStyle.SecondColor = Color.Green
                    serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i += 1
            End Select

            ' Reset for each row so a label holds only that row's word fragments.
            texto_final = ""

            texto = tipoEstudioRow.descripcionAmenaza
            ' Split uses a single space. An empty description gives one empty element, so that bar
            ' gets an empty label.
            palabras = Split(texto, " ")
            ' Only the first four word positions are used, and empty tokens from double spaces
            ' still take a position. Words of four letters or fewer are dropped, and longer ones
            ' are cut to four. For example, "Falla del suministro electrico" gives " Fall sumi
            ' elec", with a leading space.
            For cont As Integer = 0 To palabras.Length - 1
                If palabras(cont) <> "" Then
                    If cont < 4 Then
                        ' Count is the character count of the word, and Remove(4) keeps its first
                        ' four characters, so "electrico" becomes "elec".
                        If palabras(cont).Count > 4 Then
                            levelOfDetail = palabras(cont).Remove(4)

                            texto_final = texto_final + " " + levelOfDetail

                        End If

                    End If

                End If
            Next

            ' Axis labels are matched to bars by position, so they must be added in the same row
            ' order as the series items.
            Chart1.PlotArea.XAxis.AddItem(texto_final)
        Next
        ' With autoscale off, the axis shows the labels added above instead of generated numeric
        ' ticks.
        Chart1.PlotArea.XAxis.AutoScale = False

        ' Label placement is taken out of automatic layout and pinned at Y = 20 below.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20

        ' A 290 degree rotation slants the shortened labels under the bars so neighbouring labels
        ' overlap less.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is added only after all its items and colours are set, together with the
        ' matching axis labels.
        Chart1.Series.Add(serie)
    End Sub
End Class
