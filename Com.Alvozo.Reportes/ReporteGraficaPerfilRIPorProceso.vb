Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Report that lays out a bar chart with a rotated caption to its left and a caption under it, and
''' fills the chart at render time from two service lookups. The company's inherent-risk levels name
''' four colored series, and a per-process profile supplies one bar per level for each process. The
''' IdEmpresa and IdTipoProceso properties choose which data is read.
''' </summary>
Public Class ReporteGraficaPerfilRIPorProceso
    Inherits Telerik.Reporting.Report
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
    ''' <summary>
    ''' Rotated 270 degrees and as tall as Chart1, this box is narrower than the chart's 0.74 cm
    ''' left offset, so it fits beside the chart and reads as the vertical caption; its text comes
    ''' from TotalAmenazas.
    ''' </summary>
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Placed at 9.26 cm, just below the chart's 9.22 cm height and with the chart's width, it
    ''' serves as the horizontal caption, with text from NivelRiesgo.
    ''' </summary>
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaPerfilRIPorProceso))
        Dim chartpaddings1 As Telerik.Reporting.Charting.Styles.ChartPaddings = New Telerik.Reporting.Charting.Styles.ChartPaddings()
        Dim chartmarginstitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
        Dim corners1 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners()
        Dim chartmargins1 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins()
        Dim reportparameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim reportparameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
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
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(9.779594421386719R, Telerik.Reporting.Drawing.UnitType.Cm)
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
        chartpaddings1.Bottom = CType(resources.GetObject("ChartPaddings1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.Appearance.Dimensions.Paddings = chartpaddings1
        Me.Chart1.BitmapResolution = 96.0!
        chartmarginstitle1.Bottom = CType(resources.GetObject("ChartMarginsTitle1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle1.Left = CType(resources.GetObject("ChartMarginsTitle1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle1.Right = CType(resources.GetObject("ChartMarginsTitle1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle1.Top = CType(resources.GetObject("ChartMarginsTitle1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.ChartTitle.Appearance.Dimensions.Margins = chartmarginstitle1
        Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = CType(2, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.ChartTitle.Appearance.Visible = False
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart1.ChartTitle.Visible = False
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.IntelligentLabelsEnabled = True
        Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7407407760620117R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
        corners1.BottomLeft = CType(1, Telerik.Reporting.Charting.Styles.CornerType)
        corners1.BottomRight = CType(1, Telerik.Reporting.Charting.Styles.CornerType)
        corners1.RoundSize = CType(6, Byte)
        corners1.TopLeft = CType(1, Telerik.Reporting.Charting.Styles.CornerType)
        corners1.TopRight = CType(1, Telerik.Reporting.Charting.Styles.CornerType)
        Me.Chart1.PlotArea.Appearance.Corners = corners1
        chartmargins1.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Right = CType(resources.GetObject("ChartMargins1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = chartmargins1
        Me.Chart1.PlotArea.Appearance.FillStyle.FillType = CType(0, Telerik.Reporting.Charting.Styles.FillType)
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
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7407407760620117R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.259259223937988R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5203354358673096R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox1.Style.Font.Italic = True
        Me.TextBox1.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox1.Value = "=NivelRiesgo()"
        '
        'ReporteGraficaPerfilRIPorProceso
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        reportparameter1.Name = "IdTipoProceso"
        reportparameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        reportparameter2.Name = "IdEmpresa"
        reportparameter2.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(reportparameter1)
        Me.ReportParameters.Add(reportparameter2)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(14.787630081176758R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Read inside Chart1_NeedDataSource, so the value it holds at render time decides the company
    ''' passed to both service queries.
    ''' </summary>
    Public Property IdEmpresa As Integer
    ''' <summary>
    ''' A value of 0 selects the general query over all process types; any other value filters the
    ''' profile by that process type.
    ''' </summary>
    Public Property IdTipoProceso As Integer

    ''' <summary>
    ''' Called by name from the txtTitulo expression, so the name and the Public Shared signature
    ''' must stay as they are.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        ' The text comes from the localized Idioma resources, so it follows the current UI
        ' culture.
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    ''' <summary>
    ''' Called by name from the TextBox1 expression.
    ''' </summary>
    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    Public Sub New()
        ' This call is required by the Telerik Reporting Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs when the chart asks for data, so the series and axis labels are rebuilt from the
    ''' services on each render, and any failure in the lookups or row access surfaces during
    ''' rendering.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As EventArgs) Handles Chart1.NeedDataSource

        'Establecer orientación vertical de las leyendas de la grafica
        CType(Chart1.Legend, Telerik.Reporting.Charting.ExtendedLabel).Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)

        'Deshabilitar el ChartLegend. Referenciado como "ChartBaseLabel" en la definición de la clase.
        DirectCast(Chart1.Legend, Telerik.Reporting.Charting.ChartBaseLabel).Visible = False

        CType(Chart1.Legend, Telerik.Reporting.Charting.ExtendedLabel).Appearance.ItemMarkerAppearance.Figure = "Rectangle"

        'Se crea una serie para cada tipo de riesgo inherente
        Dim ConfiguracionSESGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsSesgr As DsRiesgoInherente
        ' The risk-level catalog is read per company and used only for the series names; the bar
        ' values come from the profile query below.
        dsSesgr = ConfiguracionSESGR.ConsultarRiesgoInherente(IdEmpresa)

        Dim riAlto As New Telerik.Reporting.Charting.ChartSeries

        Dim riMedio2 As New Telerik.Reporting.Charting.ChartSeries
        Dim riMedio As New Telerik.Reporting.Charting.ChartSeries
        Dim riBajo As New Telerik.Reporting.Charting.ChartSeries

        ' Assumes TblRiesgoInherente holds at least four rows in a fixed order: row 0 names the
        ' red series, row 1 orange, row 2 yellow, row 3 green. Fewer than four rows throws here.
        riAlto.Name = dsSesgr.TblRiesgoInherente.Rows(0).Item("descripcion")
        riAlto.Type = CType(1, Telerik.Reporting.Charting.ChartSeriesType)
        riAlto.Appearance.FillStyle.MainColor = Color.Red
        riAlto.Appearance.FillStyle.SecondColor = Color.DarkRed

        riMedio2.Name = dsSesgr.TblRiesgoInherente.Rows(1).Item("descripcion")
        riMedio2.Type = CType(1, Telerik.Reporting.Charting.ChartSeriesType)
        riMedio2.Appearance.FillStyle.MainColor = Color.Orange
        riMedio2.Appearance.FillStyle.SecondColor = Color.DarkOrange

        riMedio.Name = dsSesgr.TblRiesgoInherente.Rows(2).Item("descripcion")
        riMedio.Type = CType(1, Telerik.Reporting.Charting.ChartSeriesType)
        riMedio.Appearance.FillStyle.MainColor = Color.Yellow
        riMedio.Appearance.FillStyle.SecondColor = Color.Yellow

        riBajo.Name = dsSesgr.TblRiesgoInherente.Rows(3).Item("descripcion")
        riBajo.Type = CType(1, Telerik.Reporting.Charting.ChartSeriesType)
        riBajo.Appearance.FillStyle.MainColor = Color.Green
        riBajo.Appearance.FillStyle.SecondColor = Color.Green

        Dim logicaSGR As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsCantidad As DsRangoPeridaPerfil

        'Si se envia por paramatro el tipo de proceso se consulta por tipo de proya, de lo contrario se consulta de manera general
        If IdTipoProceso <> 0 Then
            dsCantidad = logicaSGR.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorProceso(IdEmpresa, IdTipoProceso)
        Else
            dsCantidad = logicaSGR.ConsultarPerfilDeRiesgoInherenteGeneralPorProceso(IdEmpresa)
        End If

        ' Index of the current process, used to reach the item just added to each series.
        Dim j As Integer = 0

        ' La definición de la grafica se conserva entre renderizados, se limpia antes de agregar
        Chart1.PlotArea.XAxis.Clear()
        Chart1.Series.Clear()

        ' Each row is one process: its name becomes the axis label and its four totals become one
        ' bar in each series.
        For Each procesos As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsCantidad.TblRangoPerdidaPerfil.Rows
            ' maximo de caracteres por palabra en la etiqueta del eje X
            Const caracteres As Integer = 4
            Dim [alias] As String = ""
            Dim name As String = procesos.nombreEstudio
            Dim difNames() As String
            difNames = Split(name, " ")
            Dim abreviatura As String

            ' Only the first four words by position are considered, and a word is kept only if
            ' longer than four characters, cut to four. Empty entries from repeated spaces still
            ' use up one of those four positions. Example: "Gestion de Compras Nacionales" becomes
            ' " Gest Comp Naci", and a name with no word over four characters gives an empty
            ' label.
            For i As Integer = 0 To difNames.Length - 1
                If difNames(i) <> "" Then
                    If i < 4 Then
                        If difNames(i).Count > caracteres Then
                            abreviatura = difNames(i).Remove(caracteres)
                            [alias] &= " " & abreviatura
                        End If

                    End If
                End If
            Next

            ' The label is added even when the alias is empty, which keeps the axis items in step
            ' with the series items.
            Chart1.PlotArea.XAxis.AddItem([alias])
            ' Every process adds exactly one axis item and one item to each of the four series, so
            ' index j points to the same process in all of them and the bars stay aligned with
            ' their labels.
            riAlto.AddItem(procesos.totalAmenazasMuyAlto)

            ' Each item's fill is set again to its series colors; for riBajo the items use
            ' DarkGreen as the second color while the series itself keeps Green.
            riAlto.Items(j).Appearance.FillStyle.MainColor = Color.Red
            riAlto.Items(j).Appearance.FillStyle.SecondColor = Color.DarkRed

            riMedio2.AddItem(procesos.totalAmenazasGrave)
            ' The default indexer returns the same item that Items(j) returns in the other series.
            riMedio2(j).Appearance.FillStyle.MainColor = Color.Orange
            riMedio2(j).Appearance.FillStyle.SecondColor = Color.DarkOrange

            riMedio.AddItem(procesos.totalAmenazasAlto)
            riMedio.Items.Item(j).Appearance.FillStyle.MainColor = Color.Yellow
            riMedio.Items.Item(j).Appearance.FillStyle.SecondColor = Color.Yellow

            riBajo.AddItem(procesos.totalAmenazasAceptable)
            riBajo.Items.Item(j).Appearance.FillStyle.MainColor = Color.Green
            riBajo.Items.Item(j).Appearance.FillStyle.SecondColor = Color.DarkGreen

            j = j + 1
        Next

        ' Scaling is turned off here and again below; with it off, the axis shows the labels added
        ' in the loop rather than generated values.
        Chart1.PlotArea.XAxis.AutoScale = 0

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        ' Automatic label placement is turned off so that the fixed Y offset set next takes
        ' effect.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = 0
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' The axis labels are rotated so that several aliases fit along the axis.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart1.PlotArea.XAxis.AutoScale = False

        ' The integer 1 converts to True, so the axis is shown.
        Chart1.PlotArea.XAxis.Visible = 1

        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The order of adding sets the bar order within each process group.
        Chart1.Series.Add(riAlto)
        Chart1.Series.Add(riMedio2)
        Chart1.Series.Add(riMedio)
        Chart1.Series.Add(riBajo)

    End Sub

End Class
