Imports System.ComponentModel
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports System.Drawing.Imaging

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' Builds a Telerik report with one bar chart of inherent risk values, a title rotated to run up
''' the left side of the chart, and a caption under it. Both texts come from the localized
''' resources. InitializeComponent sets the layout, styling and one report parameter. When the chart
''' asks for data, the handler picks one of two service queries based on IdTipoProceso and draws one
''' bar and one abbreviated axis label per returned row. IdCategoriaRiesgo and IdTipoProceso are
''' read only at that moment, so they must be set before rendering.
''' </summary>
Public Class ReporteGraficaConsolidadoGeneralRIPorCategoriasYProcesos
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Category id passed to whichever query the chart handler runs; zero until set.
    ''' </summary>
    Private _idCategoriaRiesgo As Integer

    Private _idTipoProceso As Integer


    '''<summary>
    ''' Required designer variable.
    '''</summary>
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox

    ''' <summary>
    ''' The text box expressions "=ValorRI()" and "=Proceso()" call these, so they must stay Public
    ''' Shared under these names.
    ''' </summary>
    Public Shared Function ValorRI() As String
        Return My.Resources.Idioma.ValorRI
    End Function

    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Procesos
    End Function

    ''' <summary>
    ''' The report parameter of the same name declared in InitializeComponent is a separate value;
    ''' the chart handler reads only this property.
    ''' </summary>
    Public Property IdCategoriaRiesgo() As Integer
        Get
            Return _idCategoriaRiesgo
        End Get
        Set(ByVal value As Integer)
            _idCategoriaRiesgo = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike IdCategoriaRiesgo, this is not declared as a report parameter. It is only set through
    ''' this property and defaults to zero.
    ''' </summary>
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            _idTipoProceso = value
        End Set
    End Property

    ''' <summary>
    ''' Only the fixed layout is built here; bars and axis labels are added later, each time the
    ''' chart requests data.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    '<summary>
    '  Component Designer
    '</summary>
    Private Sub InitializeComponent()
        Dim ChartMargins1 As Telerik.Reporting.Charting.Styles.ChartMargins
        Dim ChartMarginsTitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim ChartPaddings1 As New Telerik.Reporting.Charting.Styles.ChartPaddings
        Dim Corners1 As Telerik.Reporting.Charting.Styles.Corners
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaConsolidadoGeneralRIPorCategoriasYProcesos))
        Dim ReportParameter1 As Telerik.Reporting.ReportParameter
        ChartMarginsTitle1 = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
        Corners1 = New Telerik.Reporting.Charting.Styles.Corners()
        ChartMargins1 = New Telerik.Reporting.Charting.Styles.ChartMargins()
        ReportParameter1 = New Telerik.Reporting.ReportParameter()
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
        Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Width = 0!
        Me.Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.PlotArea.YAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.Black
        Me.Chart1.PlotArea.YAxis.Appearance.MinorGridLines.Width = 0!
        Me.Chart1.PlotArea.YAxis.Appearance.MinorTick.Width = 0!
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
        Me.TextBox1.Value = "=Proceso()"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Name = "PageFooterSection1"
        '
        'ReporteGraficaConsolidadoGeneralRIPorCategoriasYProcesos
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        ReportParameter1.Name = "IdCategoriaRiesgo"
        ReportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(ReportParameter1)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(14.97354507446289, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Runs when the chart asks for data. The series and axis labels are built again from the query
    ''' result.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Clearing first stops bars and labels from piling up if the event is raised again on the
        ' same instance.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        ' The position above only takes effect if Visible is later set to True.
        Chart1.Legend.Visible = False

        ' Every bar belongs to this single series, so a bar whose level matches none of the three
        ' known values keeps these YellowGreen/Green fills.
        Dim chartSerie As New Telerik.Reporting.Charting.ChartSeries

        chartSerie.Name = "Estudios"
        chartSerie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        chartSerie.Appearance.FillStyle.MainColor = System.Drawing.Color.YellowGreen
        chartSerie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
        chartSerie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.[Right]
        chartSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        chartSerie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim titulo As String
        ' Index of the bar just added; each branch raises it by one, so it always equals the
        ' number of rows handled so far.
        Dim loc As Int32 = 0

        Dim consultor As IConsolidadoRiesgoInherente
        ' The service is looked up again on every data request, so nothing from a previous render
        ' is reused.
        consultor = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)

        Dim dsConsolidado As DsEstudio

        ' A process type of zero means no process filter, so only the general query by category is
        ' used.
        If Me.IdTipoProceso <> 0 Then
            dsConsolidado = consultor.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso(Me.IdCategoriaRiesgo, Me.IdTipoProceso)
        Else
            dsConsolidado = consultor.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(Me.IdCategoriaRiesgo)
        End If

        ' Rows are plotted in the order the query returns them.
        For Each fila As DsEstudio.TblEstudioRow In dsConsolidado.TblEstudio.Rows

            ' The item is added before its colors are set, because the branches below reach it
            ' through its index.
            chartSerie.AddItem(fila.valorRiesgoInherente)

            ' The level text is compared against the three literal values, so any other spelling
            ' falls through to the Else branch.
            If fila.colorNivel = "rojo" Then
                chartSerie(loc).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                chartSerie(loc).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                chartSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                loc = loc + 1
            ElseIf fila.colorNivel = "amarillo" Then

                chartSerie(loc).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                chartSerie(loc).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                chartSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                loc = loc + 1
            ElseIf fila.colorNivel = "verde" Then

                chartSerie(loc).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                chartSerie(loc).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                chartSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                loc = loc + 1

            Else
                ' The index still advances here; without it, the next row would recolor this bar
                ' instead of its own.
                loc = loc + 1
            End If

            Dim valor As String
            titulo = ""
            valor = fila.nombreEstudio
            Dim items = Split(valor, " ")

            ' Only the first four tokens of the name count, and of those only words longer than
            ' four letters, cut to their first four. Empty tokens from repeated spaces still use
            ' up one of the four places. For example, "Evaluacion de riesgos operativos" gives "
            ' Eval ries oper". A name with no long word in its first four tokens gives an empty
            ' label.
            For i = 0 To (items.Length - 1) Step 1

                If items(i) <> "" Then
                    If i < 4 Then
                        If (items(i).Count > 4) Then
                            ' Count > 4 guarantees Remove(4) has characters to drop, keeping only
                            ' the first four.
                            Dim ii As String = items(i).Remove(4)
                            ' Each kept piece is prefixed with a space, so a non-empty label
                            ' always starts with one.
                            titulo = titulo & " " & ii
                        End If
                    End If

                End If

            Next
            ' Axis labels are added in the same order as the bars, so label n sits under bar n.
            Chart1.PlotArea.XAxis.AddItem(titulo)

        Next

        ' With auto scaling off, the axis shows the labels added above instead of generated
        ' values.
        Chart1.PlotArea.XAxis.AutoScale = (False)
        ' Label placement is fixed by hand: left-aligned, at Y = 20, and rotated 290 degrees.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Styles.AlignedPositions.Left
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0!
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        ' The series is attached only after all items and their colors are set, so the chart
        ' receives the finished list.
        Chart1.Series.Add(chartSerie)

    End Sub

End Class
