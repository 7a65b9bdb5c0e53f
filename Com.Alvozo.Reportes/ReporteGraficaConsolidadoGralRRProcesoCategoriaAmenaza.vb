Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.Reportes.My.Resources
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Charts protection and residual risk per threat for one company, study and risk category.
''' </summary>
Public Class ReporteGraficaConsolidadoGralRRProcesoCategoriaAmenaza
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Page header and footer are blank spacer bands about 0.13 cm tall; all visible content sits
    ''' in the detail section.
    ''' </summary>
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    ''' <summary>
    ''' Caption under the chart, placed at 9.27 cm just below its bottom edge and spanning its full
    ''' width; its expression "=Amenaza()" supplies the text.
    ''' </summary>
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Drawn at a 270 degree angle in a narrow strip left of the chart with the same height, so it
    ''' reads as a vertical axis caption.
    ''' </summary>
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Layout and styling are fixed in InitializeComponent, but the series and axis items are only
    ''' built in Chart1_NeedDataSource when the report renders.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart

    Private Sub InitializeComponent()
        Dim ChartMargins6 As Telerik.Reporting.Charting.Styles.ChartMargins
        Dim ChartMarginsTitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim ChartPaddings1 As New Telerik.Reporting.Charting.Styles.ChartPaddings()
        Dim Corners1 As Telerik.Reporting.Charting.Styles.Corners
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaConsolidadoGralRRProcesoCategoriaAmenaza))
        ChartMarginsTitle1 = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Corners1 = New Telerik.Reporting.Charting.Styles.Corners
        ChartMargins6 = New Telerik.Reporting.Charting.Styles.ChartMargins
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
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
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(9.8412704467773438R, Telerik.Reporting.Drawing.UnitType.Cm)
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
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.69999998807907104R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.2677249908447266R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.52033543586730957R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox1.Style.Font.Italic = True
        Me.TextBox1.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox1.Value = "=Amenaza()"
        '
        'txtTitulo
        '
        Me.txtTitulo.Angle = 270.0R
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.012169288471341133R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0349208302795887R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.2204341888427734R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.txtTitulo.Style.Font.Bold = False
        Me.txtTitulo.Style.Font.Italic = False
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.txtTitulo.Value = "=PE()"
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
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.69999998807907104R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0349208302795887R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
        Corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Straight
        Corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Straight
        Corners1.RoundSize = 6
        Corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Straight
        Corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Straight
        Me.Chart1.PlotArea.Appearance.Corners = Corners1
        ChartMargins6.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins6.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins6.Right = CType(resources.GetObject("ChartMargins1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins6.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = ChartMargins6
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
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.2204341888427734R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Style.BackgroundColor = System.Drawing.Color.White
        '
        'ReporteGraficaConsolidadoGralRRProcesoCategoriaAmenaza
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.5396826267242432R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.5396826267242432R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.5396826267242432R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.5396826267242432R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.PageSettings.PaperSize = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(21.587301254272461R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(27.936508178710938R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(14.746890068054199R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Integer fields default to 0, so an Id left unset is passed as 0 to the data query.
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

    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            _idEstudio = value
        End Set
    End Property

    Private _idCategoriaRiesgo As Integer
    Public Property IdCategoriaRiesgo() As Integer
        Get
            Return _idCategoriaRiesgo
        End Get
        Set(ByVal value As Integer)
            _idCategoriaRiesgo = value
        End Set
    End Property

    ''' <summary>
    ''' This is public and Shared so the text box expression "=PE()" can call it. The same applies
    ''' to Amenaza.
    ''' </summary>
    Public Shared Function PE() As String
        ' Returns the ProteccionExistente entry of the Idioma resource class, so the caption
        ' follows that resource lookup rather than a fixed string.
        Return Idioma.ProteccionExistente
    End Function

    Public Shared Function Amenaza() As String
        Return Idioma.Amenazas
    End Function

    Public Sub New()
        MyBase.New()

        'This call is required by the Telerik Reporting Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Builds two bar series over the same rows, protection (porcentajePE) first and residual risk
    ''' (porcentajeRR) second, plus one text label per row on the X axis.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        ' turning off the automatic show of the legend:
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        ' With the legend hidden, the two series are told apart only by colour: banded colours for
        ' protection, Snow/AliceBlue for residual risk.
        Chart1.Legend.Visible = False
        Dim barSeries As New Telerik.Reporting.Charting.ChartSeries()

        ' The series and axis items are cleared so that a repeated data request does not append to
        ' the earlier ones.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        ' setting the series type:
        barSeries.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        barSeries.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        barSeries.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        barSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim txtGrafica As String
        ' The service is looked up by key and cast with CType, which throws if the object found
        ' does not implement IConsolidadoRiesgoResidual.
        Dim obj As IConsolidadoRiesgoResidual = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual), IConsolidadoRiesgoResidual)
        ' This reads the three Id properties at render time, so they must be set before the report
        ' is rendered.
        Dim ds As DsRiesgoAmenazaEstudio = obj.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoriaAndAmenaza(IdEmpresa, IdEstudio, IdCategoriaRiesgo)

        Dim valor As String
        Dim i As Integer = 0
        Dim j As Integer
        Dim txtSubStr As String()

        For Each RowRiesgoAmenazaResidual As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds.TblRiesgoAmenazaEstudio
            ' The bar is added before its colour is set, because barSeries(i) must already exist
            ' to be styled.
            barSeries.AddItem(RowRiesgoAmenazaResidual.porcentajePE)

            ' Bars are banded by protection level: below 40 red, 40 to under 80 yellow, 80 to 100
            ' green. Values above 100.01 match no band and keep the default fill.
            If RowRiesgoAmenazaResidual.porcentajePE < 40 Then
                barSeries(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                barSeries(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                barSeries.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                i = i + 1
            ElseIf 39 < RowRiesgoAmenazaResidual.porcentajePE And 80 > RowRiesgoAmenazaResidual.porcentajePE Then
                barSeries(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                barSeries(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                barSeries.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                i = i + 1
            ElseIf 79 < RowRiesgoAmenazaResidual.porcentajePE And 100.01 > RowRiesgoAmenazaResidual.porcentajePE Then
                barSeries(i).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                barSeries(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                barSeries.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                i = i + 1
            End If

            ' The label is reset for each row; every kept word is prefixed with a space, so any
            ' non-empty label starts with one.
            txtGrafica = ""
            ' Axis label is built from the first four space-separated tokens only. Empty tokens
            ' from double spaces still count toward the four. Words of four letters or fewer are
            ' dropped and longer words are cut to four, so "Robo de equipo informatico" becomes "
            ' equi info".
            txtSubStr = Split(RowRiesgoAmenazaResidual.descripcionAmenaza, " ")
            For j = 0 To txtSubStr.Length - 1
                If txtSubStr(j) <> "" Then
                    If j < 4 Then
                        ' Count here counts the characters of the string, so only words of five or
                        ' more letters are kept.
                        If txtSubStr(j).Count > 4 Then
                            ' Remove(4) keeps the first four characters and drops the rest.
                            valor = txtSubStr(j).Remove(4)
                            txtGrafica = txtGrafica + " " + valor
                        End If
                    End If
                End If
            Next

            ' One axis item is added per row, in the same order as the bars, so labels line up
            ' with both series.
            Chart1.PlotArea.XAxis.AddItem(txtGrafica)

        Next

        ' The first series is added only after every item and its colour are set.
        Chart1.Series.Add(barSeries)

        ' The second series uses one series-wide fill for all its bars, so residual risk bars are
        ' not colour banded.
        barSeries = New Telerik.Reporting.Charting.ChartSeries()
        barSeries.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        barSeries.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        barSeries.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue

        barSeries.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        barSeries.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        barSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside


        ' Reads the same table in the same order as the first loop, so each residual-risk bar sits
        ' beside its protection bar.
        For Each RowRiesgoAmenazaResidual As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds.TblRiesgoAmenazaEstudio
            ' Only the value is added here; the labels from the first loop already cover these
            ' positions.
            barSeries.AddItem(RowRiesgoAmenazaResidual.porcentajeRR)

        Next

        ' With auto scale off, the axis shows the labels added above instead of generated numeric
        ' ones.
        Chart1.PlotArea.XAxis.AutoScale = False
        ' Automatic label placement is turned off so the fixed offset and angle below take effect.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20!
        ' At 290 degrees the labels are drawn slanted, which lets several abbreviated labels fit
        ' side by side.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290!
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        ' Adding this series last makes residual risk the second bar in each pair.
        Chart1.Series.Add(barSeries)
    End Sub
End Class
