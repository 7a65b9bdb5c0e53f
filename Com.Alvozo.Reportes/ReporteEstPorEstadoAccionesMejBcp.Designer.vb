Partial Class ReporteEstPorEstadoAccionesMejBcp
    Inherits Telerik.Reporting.Report
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    Friend WithEvents Shape3 As Telerik.Reporting.Shape
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents Shape1 As Telerik.Reporting.Shape
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents txtZalsanex As Telerik.Reporting.TextBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents Shape2 As Telerik.Reporting.Shape
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents ReportFooterSection1 As Telerik.Reporting.ReportFooterSection
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox
    Friend WithEvents txtTotal As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim charting_Styles_ChartMargins As Telerik.Reporting.Charting.Styles.ChartMargins
        Dim charting_Styles_ChartMarginsTitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim charting_Styles_Paddings1 As New Telerik.Reporting.Charting.Styles.ChartPaddings()
        Dim charting_Styles_Corners1 As Telerik.Reporting.Charting.Styles.Corners
        Dim reportParameter1 As Telerik.Reporting.ReportParameter
        Dim reportParameter2 As Telerik.Reporting.ReportParameter
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteEstPorEstadoAccionesMejBcp))
		charting_Styles_ChartMarginsTitle1 = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle
		charting_Styles_Corners1 = New Telerik.Reporting.Charting.Styles.Corners
		charting_Styles_ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins
		reportParameter1 = New Telerik.Reporting.ReportParameter()
		reportParameter2 = New Telerik.Reporting.ReportParameter()
		Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
		Me.DetailSection1 = New Telerik.Reporting.DetailSection()
		Me.TextBox9 = New Telerik.Reporting.TextBox()
		Me.TextBox10 = New Telerik.Reporting.TextBox()
		Me.TextBox11 = New Telerik.Reporting.TextBox()
		Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
		Me.pageInfoTextBox = New Telerik.Reporting.TextBox()
		Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
		Me.Shape3 = New Telerik.Reporting.Shape()
		Me.txtTitulo = New Telerik.Reporting.TextBox()
		Me.TextBox3 = New Telerik.Reporting.TextBox()
		Me.TextBox2 = New Telerik.Reporting.TextBox()
		Me.Shape1 = New Telerik.Reporting.Shape()
		Me.TextBox1 = New Telerik.Reporting.TextBox()
		Me.txtZalsanex = New Telerik.Reporting.TextBox()
		Me.TextBox6 = New Telerik.Reporting.TextBox()
		Me.TextBox7 = New Telerik.Reporting.TextBox()
		Me.Shape2 = New Telerik.Reporting.Shape()
		Me.ReportFooterSection1 = New Telerik.Reporting.ReportFooterSection()
		Me.Chart1 = New Telerik.Reporting.Chart()
		Me.TextBox12 = New Telerik.Reporting.TextBox()
		Me.txtTotal = New Telerik.Reporting.TextBox()
		Me.TextBox4 = New Telerik.Reporting.TextBox()
		DirectCast(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		' 
		' PageHeaderSection1
		' 
		Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageHeaderSection1.Name = "PageHeaderSection1"
		' 
		' DetailSection1
		' 
		Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.8000001907348633R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox9, Me.TextBox10, Me.TextBox11})
		Me.DetailSection1.Name = "DetailSection1"
		' 
		' TextBox9
		' 
		Me.TextBox9.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.09999997168779373R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.10582010447978973R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox9.Name = "TextBox9"
		Me.TextBox9.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.548677444458008R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox9.Value = "=Fields.EstadoAccionTratamiento"
		' 
		' TextBox10
		' 
		Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.90000057220459R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.10582010447978973R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox10.Name = "TextBox10"
		Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox10.Value = "=Fields.TotalAcciones"
		' 
		' TextBox11
		' 
		Me.TextBox11.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.000000953674316R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.10582010447978973R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox11.Name = "TextBox11"
		Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.000000238418579R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox11.Value = "=Fields.Porcentaje"
		' 
		' PageFooterSection1
		' 
		Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6999998092651367R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox4})
		Me.PageFooterSection1.Name = "PageFooterSection1"
		Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
		' 
		' pageInfoTextBox
		' 
		Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.64887809753418R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.pageInfoTextBox.Name = "pageInfoTextBox"
		Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.5293288230896R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000000238418579R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
		Me.pageInfoTextBox.StyleName = "PageInfo"
		Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
		' 
		' ReportHeaderSection1
		' 
		Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(4.141269683837891R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Shape3, Me.txtTitulo, Me.TextBox3, Me.TextBox2, Me.Shape1, Me.TextBox1, Me.txtZalsanex, Me.TextBox6, Me.TextBox7, Me.Shape2})
		Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
		' 
		' Shape3
		' 
		Me.Shape3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.0677247047424316R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.Shape3.Name = "Shape3"
		Me.Shape3.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
		Me.Shape3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.296297073364258R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227534294128418R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.Shape3.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2R, Telerik.Reporting.Drawing.UnitType.Point)
		' 
		' txtTitulo
		' 
		Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.4550265073776245R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.367724895477295R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.txtTitulo.Name = "txtTitulo"
		Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.518518447875977R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
		Me.txtTitulo.Style.Font.Bold = True
		Me.txtTitulo.Style.Font.Italic = True
		Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12R, Telerik.Reporting.Drawing.UnitType.Point)
		Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
		Me.txtTitulo.Value = "=ReporteEstadisticasPorEstadoAccionMejoramiento()"
		' 
		' TextBox3
		' 
		Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.9841270446777344R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.5677249431610107R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.194079399108887R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
		' 
		' TextBox2
		' 
		Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.5677249431610107R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.8516520261764526R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox2.Value = "=NombreEmpresa() + "":"""
		' 
		' Shape1
		' 
		Me.Shape1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.06772490590810776R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.Shape1.Name = "Shape1"
		Me.Shape1.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
		Me.Shape1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.296297073364258R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.Shape1.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2R, Telerik.Reporting.Drawing.UnitType.Point)
		' 
		' TextBox1
		' 
		Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.9677249193191528R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.873544692993164R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388887524604797R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox1.Style.Font.Bold = False
		Me.TextBox1.StyleName = "PageInfo"
		Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
		' 
		' txtZalsanex
		' 
		Me.txtZalsanex.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.3677249252796173R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.txtZalsanex.Name = "txtZalsanex"
		Me.txtZalsanex.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.873544692993164R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388889908790588R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.txtZalsanex.Style.Color = System.Drawing.Color.Blue
		Me.txtZalsanex.Style.Font.Bold = True
		Me.txtZalsanex.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12R, Telerik.Reporting.Drawing.UnitType.Point)
		Me.txtZalsanex.Value = "ControlRisk"
		' 
		' TextBox6
		' 
		Me.TextBox6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.2677249908447266R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox6.Name = "TextBox6"
		Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(8.783068656921387R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000006198883057R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox6.Value = "=EstadoAccionTratamiento()"
		' 
		' TextBox7
		' 
		Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.904762268066406R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.2677249908447266R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox7.Name = "TextBox7"
		Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.7513225078582764R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000006198883057R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox7.Value = "=TotalAcciones()"
		' 
		' Shape2
		' 
		Me.Shape2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9677248001098633R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.Shape2.Name = "Shape2"
		Me.Shape2.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
		Me.Shape2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.296297073364258R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227534294128418R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.Shape2.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2R, Telerik.Reporting.Drawing.UnitType.Point)
		' 
		' ReportFooterSection1
		' 
		Me.ReportFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(10.600001335144043R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.ReportFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Chart1, Me.TextBox12, Me.txtTotal})
		Me.ReportFooterSection1.Name = "ReportFooterSection1"
		' 
		' Chart1
		' 
		charting_Styles_Paddings1.Bottom = DirectCast((resources.GetObject("ChartPaddings1.Bottom")), Telerik.Reporting.Charting.Styles.Unit)
		Me.Chart1.Appearance.Dimensions.Paddings = charting_Styles_Paddings1
		Me.Chart1.BitmapResolution = 96.0F
		charting_Styles_ChartMarginsTitle1.Bottom = DirectCast((resources.GetObject("ChartMarginsTitle1.Bottom")), Telerik.Reporting.Charting.Styles.Unit)
		charting_Styles_ChartMarginsTitle1.Left = DirectCast((resources.GetObject("ChartMarginsTitle1.Left")), Telerik.Reporting.Charting.Styles.Unit)
		charting_Styles_ChartMarginsTitle1.Right = DirectCast((resources.GetObject("ChartMarginsTitle1.Right")), Telerik.Reporting.Charting.Styles.Unit)
		charting_Styles_ChartMarginsTitle1.Top = DirectCast((resources.GetObject("ChartMarginsTitle1.Top")), Telerik.Reporting.Charting.Styles.Unit)
		Me.Chart1.ChartTitle.Appearance.Dimensions.Margins = charting_Styles_ChartMarginsTitle1
		Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
		Me.Chart1.ChartTitle.Appearance.Visible = False
		Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
		Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0F)
		Me.Chart1.ChartTitle.Visible = False
		Me.Chart1.DefaultType = Telerik.Reporting.Charting.ChartSeriesType.Pie
		Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
		Me.Chart1.IntelligentLabelsEnabled = True
		Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
		Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0F)
		Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.5264557003974915R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.9264547824859619R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.Chart1.Name = "Chart1"
		Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.Gray
		charting_Styles_Corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
		charting_Styles_Corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Round
		charting_Styles_Corners1.RoundSize = 6
		charting_Styles_Corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
		charting_Styles_Corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Round
		Me.Chart1.PlotArea.Appearance.Corners = charting_Styles_Corners1
		charting_Styles_ChartMargins.Bottom = DirectCast((resources.GetObject("ChartMargins1.Bottom")), Telerik.Reporting.Charting.Styles.Unit)
		charting_Styles_ChartMargins.Left = DirectCast((resources.GetObject("ChartMargins1.Left")), Telerik.Reporting.Charting.Styles.Unit)
		charting_Styles_ChartMargins.Right = DirectCast((resources.GetObject("ChartMargins1.Right")), Telerik.Reporting.Charting.Styles.Unit)
		charting_Styles_ChartMargins.Top = DirectCast((resources.GetObject("ChartMargins1.Top")), Telerik.Reporting.Charting.Styles.Unit)
		Me.Chart1.PlotArea.Appearance.Dimensions.Margins = charting_Styles_ChartMargins
		Me.Chart1.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
		Me.Chart1.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
		Me.Chart1.PlotArea.Appearance.Position.Auto = False
		Me.Chart1.PlotArea.Appearance.Position.X = 29.15F
		Me.Chart1.PlotArea.Appearance.Position.Y = 17.85F
		Me.Chart1.PlotArea.EmptySeriesMessage.Appearance.Visible = True
		Me.Chart1.PlotArea.EmptySeriesMessage.Visible = True
		Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.DimGray
		Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Width = 0.0F
		Me.Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Bold)
		Me.Chart1.PlotArea.YAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.Black
		Me.Chart1.PlotArea.YAxis.Appearance.MinorGridLines.Width = 0.0F
		Me.Chart1.PlotArea.YAxis.Appearance.MinorTick.Width = 0.0F
		Me.Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Bold)
		Me.Chart1.PlotArea.YAxis2.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Bold)
		Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.447089195251465R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.447090148925781R, Telerik.Reporting.Drawing.UnitType.Cm))
		' 
		' TextBox12
		' 
		Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.000000953674316R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.12645499408245087R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox12.Name = "TextBox12"
		Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox12.Value = "=""100%"""
		' 
		' txtTotal
		' 
		Me.txtTotal.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.90000057220459R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.12645499408245087R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.txtTotal.Name = "txtTotal"
		Me.txtTotal.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.000000238418579R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.txtTotal.Value = "TextBox13"
		' 
		' TextBox4
		' 
		Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.14887896180152893R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.06121115759015083R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.499798774719238R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox4.Value = "=Licencia(Parameters.IdEmpresa)"
		' 
		' ReporteEstPorEstadoAccionesMejBcp
		' 
		Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1, Me.ReportFooterSection1})
		Me.PageSettings.Landscape = False
		Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
		reportParameter1.Name = "IdEmpresa"
		reportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
		reportParameter2.Name = "IdMonitoreoBcp"
		reportParameter2.Type = Telerik.Reporting.ReportParameterType.[Integer]
		Me.ReportParameters.Add(reportParameter1)
		Me.ReportParameters.Add(reportParameter2)
		Me.Style.BackgroundColor = System.Drawing.Color.White
		Me.Width = New Telerik.Reporting.Drawing.Unit(16.479999542236328R, Telerik.Reporting.Drawing.UnitType.Cm)
		DirectCast(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub

End Class
