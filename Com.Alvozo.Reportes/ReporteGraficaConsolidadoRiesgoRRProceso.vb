Imports System.ComponentModel
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo
Imports System.Collections.Generic

''' <summary>
''' Telerik report that draws a bar chart with two bars per process row: the PE percentage, coloured
''' by band, and the RR percentage in a fixed pale fill. The X-axis labels are built from shortened
''' process names, and all data is loaded in Chart1_NeedDataSource for IdEmpresa.
''' </summary>
Public Class ReporteGraficaConsolidadoRiesgoRRProceso
	Inherits Telerik.Reporting.Report
	Private _idEmpresa As Integer

	'''<summary>
	''' Required method for report initialization.
	'''</summary>
	Private Sub InitializeComponent()
		Dim corners1 As New Telerik.Reporting.Charting.Styles.Corners()
		Dim chartMargins1 As New Telerik.Reporting.Charting.Styles.ChartMargins()
		Dim chartPaddings1 As New Telerik.Reporting.Charting.Styles.ChartPaddings()
		Dim chartMarginsTitle1 As New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaConsolidadoRiesgoRRProceso))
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
		Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(9.941269874572754R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox1, Me.txtTitulo, Me.Chart1})
		Me.DetailSection1.Name = "DetailSection1"
		'
		'TextBox1
		'
		Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7999999523162842R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.367725372314453R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5203354358673096R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox1.Style.Color = System.Drawing.Color.DarkSlateGray
		Me.TextBox1.Style.Font.Italic = True
		Me.TextBox1.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
		Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
		Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
		Me.TextBox1.Value = "=Proceso()"
		'
		'txtTitulo
		'
		Me.txtTitulo.Angle = 270.0R
		Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.05925920233130455R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.108465775847435R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.txtTitulo.Name = "txtTitulo"
		Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.220434188842773R, Telerik.Reporting.Drawing.UnitType.Cm))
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
		Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
		Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
		Me.Chart1.ChartTitle.Visible = False
		Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
		Me.Chart1.IntelligentLabelsEnabled = True
		Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
		Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
		Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7999999523162842R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.108465775847435R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.Chart1.Name = "Chart1"
		Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
		corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
		corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Round
		corners1.RoundSize = 6
		corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
		corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Round
		Me.Chart1.PlotArea.Appearance.Corners = corners1
		chartMargins1.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
		chartMargins1.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
		chartMargins1.Right = CType(resources.GetObject("ChartMargins1.Right"), Telerik.Reporting.Charting.Styles.Unit)
		chartMargins1.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
		Me.Chart1.PlotArea.Appearance.Dimensions.Margins = chartMargins1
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
		'ReporteGraficaConsolidadoRiesgoRRProceso
		'
		Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
		Me.PageSettings.Landscape = False
		Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
		Me.Style.BackgroundColor = System.Drawing.Color.White
		Me.Width = New Telerik.Reporting.Drawing.Unit(14.873544692993164R, Telerik.Reporting.Drawing.UnitType.Cm)
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub
	Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
	Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
	Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
	Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
	Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
	Friend WithEvents Chart1 As Telerik.Reporting.Chart

	''' <summary>
	''' Set before rendering, since NeedDataSource queries by this id and it is 0 otherwise.
	''' </summary>
	Public Property IdEmpresa() As Integer
		Get
			Return _idEmpresa
		End Get
		Set(ByVal value As Integer)
			_idEmpresa = value
		End Set
	End Property

    ''' <summary>
    ''' Public Shared so the report expression "=PE()" on txtTitulo can call it; renaming or making
    ''' it an instance member breaks that binding.
    ''' </summary>
    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    ''' <summary>
    ''' Called by the expression "=Proceso()" on TextBox1, so it must stay Public Shared under this
    ''' name.
    ''' </summary>
    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Procesos
    End Function

	Public Sub New()
		MyBase.New()

		' Must run before anything touches Chart1 or the text boxes, because it creates them and
		' puts them into DetailSection1; assigning the WithEvents field Chart1 is also what
		' attaches the NeedDataSource handler.
		Me.InitializeComponent()

	End Sub

	''' <summary>
	''' Fills the chart in two passes over one result table. The first pass adds the PE items, their
	''' colours and one X label per row; the second adds the RR items. An empty table gives two
	''' empty series and no labels, and InitializeComponent turns on the plot area's empty-series
	''' message for that case.
	''' </summary>
	Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
		' send query to database here and add data points to chart
		Dim abreviatura As String

		Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
		Me.Chart1.Legend.Visible = False
		'eliminar series
		Dim seriesItem As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries


		' Clearing both makes a repeated NeedDataSource call start without earlier series or axis
		' labels.
		Me.Chart1.Series.Clear()
		Me.Chart1.PlotArea.XAxis.Clear()

		seriesItem.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
		seriesItem.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
		seriesItem.Appearance.TextAppearance.TextProperties.Color = Color.Black
		seriesItem.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

		Dim i As Integer

		Dim _svc As IConsolidadoRiesgoResidual

		' The service is looked up again on every NeedDataSource call rather than kept in a field.
		_svc = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

		Dim dsConsolidado As DsEstudio
		' Both passes below read this one DataSet, so PE items, RR items and labels all come from
		' the same rows.
		dsConsolidado = _svc.ConsultarConsolidadoRiesgoResidualGeneralPorProceso(IdEmpresa)
		Dim conta As Integer = 0
		Dim sNombreCortado As String
		Dim nombre() As String
		' Each row adds exactly one PE item and one X label, and sets at most one colour band.
		For Each fila As DsEstudio.TblEstudioRow In dsConsolidado.TblEstudio
			'DATOS DE LA PRIMER SERIE
			seriesItem.AddItem(fila.porcentajePE)

			' Bands overlap on purpose: 39.5 is red (first match wins), 79.5 is yellow, 80 is
			' green; 100.01 or more matches no band and keeps the default fill.
			If fila.porcentajePE < 40.0 Then
				' MainColor and SecondColor are set on the single item at conta, so each bar can
				' differ from its neighbours; a value of 25, for example, gets the red pair.
				seriesItem(conta).Appearance.FillStyle.MainColor = Color.Red
				seriesItem(conta).Appearance.FillStyle.SecondColor = Color.DarkRed
				seriesItem.Appearance.TextAppearance.TextProperties.Color = Color.Black
				' conta advances only when a band matches, so it indexes the item just added.
				conta = conta + 1
			ElseIf fila.porcentajePE > 39.0 And fila.porcentajePE < 80.0 Then
				seriesItem(conta).Appearance.FillStyle.MainColor = Color.Yellow
				seriesItem(conta).Appearance.FillStyle.SecondColor = Color.Gold
				seriesItem.Appearance.TextAppearance.TextProperties.Color = Color.Black
				conta = conta + 1
			ElseIf fila.porcentajePE > 79.0 And fila.porcentajePE < 100.01 Then
				seriesItem(conta).Appearance.FillStyle.MainColor = Color.LightGreen
				seriesItem(conta).Appearance.FillStyle.SecondColor = Color.Green
				seriesItem.Appearance.TextAppearance.TextProperties.Color = Color.Black
				conta = conta + 1
			End If

			'PARA ARMAR EL TEXTO CORTADO	
			sNombreCortado = ""

			' Only entries 0 to 3 are used, empty ones from double spaces included; words of four
			' letters or fewer are dropped. "Gestion de compras internas" gives " Gest comp inte".
			nombre = Split(fila.nombreEstudio, " ", -1)
			For i = 0 To nombre.Length - 1
				If nombre(i) <> "" Then
					If i < 4 Then
						' Count() counts the string's characters, so "de" (2) and "compras" (7)
						' are treated differently.
						If nombre(i).Count() > 4 Then
							' Remove(4) keeps characters 0 to 3, and each kept word is added with
							' a space in front of it.
							abreviatura = nombre(i).Remove(4)
							sNombreCortado = sNombreCortado + " " + abreviatura
						End If
					End If
				End If
			Next

			' One label per row, in table order, so each label lines up with its PE and RR
			' columns.
			Me.Chart1.PlotArea.XAxis.AddItem(sNombreCortado)
		Next

		' add a series of data to the list of series that the chart will show
		Me.Chart1.Series.Add(seriesItem)

		'DATOS DE LA SEGUNDA SERIE
		seriesItem = New Telerik.Reporting.Charting.ChartSeries

		seriesItem.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
		' The fill is set once for the whole RR series rather than per item, so every RR bar looks
		' the same and differs from the banded PE bars.
		seriesItem.Appearance.FillStyle.MainColor = Color.Snow
		seriesItem.Appearance.FillStyle.SecondColor = Color.AliceBlue
		seriesItem.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
		seriesItem.Appearance.TextAppearance.TextProperties.Color = Color.Black
		seriesItem.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
		' Reads the same table in the same order, so each RR value pairs with its PE value.
		For Each fila As DsEstudio.TblEstudioRow In dsConsolidado.TblEstudio
			' Unlike the first pass, this pass adds no X labels, so the labels added in the first
			' pass are used for both series.
			seriesItem.AddItem(fila.porcentajeRR)
		Next


		' With AutoScale off, the axis shows the labels added per row instead of generated ticks.
		Me.Chart1.PlotArea.XAxis.AutoScale = False
		Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
		Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
		Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0
		' The labels are turned to 290 degrees and placed at a fixed Y of 20, which lets long
		' shortened names sit under narrow bar pairs.
		Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

		Me.Chart1.PlotArea.XAxis.AutoScale = False
		Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
		Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


		' RR is added after PE, so it is the second series; both series have one item per row of
		' the table.
		Me.Chart1.Series.Add(seriesItem)

	End Sub
End Class
