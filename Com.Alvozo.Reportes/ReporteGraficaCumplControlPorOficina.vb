Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Printable chart of control compliance per office for one audit plan and study area, with a
''' second bar series for residual risk.
''' </summary>
Public Class ReporteGraficaCumplControlPorOficina
    Inherits Telerik.Reporting.Report

#Region "TRCI - Component Designer generated code"

    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
#End Region

    Private Sub InitializeComponent()
        Dim ChartMargins1 As Telerik.Reporting.Charting.Styles.ChartMargins
        Dim ChartMarginsTitle1 As New Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim Corners1 As Telerik.Reporting.Charting.Styles.Corners
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaCumplControlPorOficina))
        Corners1 = New Telerik.Reporting.Charting.Styles.Corners
        ChartMargins1 = New Telerik.Reporting.Charting.Styles.ChartMargins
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
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(8.241270065307617, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox5, Me.TextBox8, Me.Chart1})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Name = "PageFooterSection1"
        '
        'TextBox5
        '
        Me.TextBox5.Angle = 270.0R
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.026455026119947433, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.06772490590810776, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.559059143066406, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox5.Style.Font.Bold = False
        Me.TextBox5.Style.Font.Italic = False
        Me.TextBox5.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox5.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox5.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox5.Value = "=CumplPE()"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7142857313156128, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.660317420959473, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.120436668395996, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5203354358673096, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox8.Style.Font.Italic = True
        Me.TextBox8.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox8.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox8.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox8.Value = "=Oficina()"
        '
        'Chart1
        '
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
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7142857313156128, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.06772490590810776, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.Gray
        Corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Rounded
        Corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Rounded
        Corners1.RoundSize = 6
        Corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Rounded
        Corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Rounded
        Me.Chart1.PlotArea.Appearance.Corners = Corners1
        ChartMargins1.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins1.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins1.Right = CType(resources.GetObject("ChartMargins1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins1.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = ChartMargins1
        Me.Chart1.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        Me.Chart1.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
        Me.Chart1.PlotArea.Appearance.Position.Auto = False
        Me.Chart1.PlotArea.Appearance.Position.X = 57.1!
        Me.Chart1.PlotArea.Appearance.Position.Y = 14.25!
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
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.120434761047363, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.559159278869629, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'ReporteGraficaCumplControlPorOficina
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(15.89408016204834, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
        Get
            Return _idEmpresa
        End Get
    End Property
    Private _idPlanAuditoria As Integer
    ''' <summary>
    ''' Passed to the compliance query when the chart asks for data, so it must be set before the
    ''' report is rendered.
    ''' </summary>
    Public Property IdPlanAuditoria() As Integer
        Set(ByVal value As Integer)
            _idPlanAuditoria = value
        End Set
        Get
            Return _idPlanAuditoria
        End Get
    End Property
    Private _idEstudioArea As Integer
    ''' <summary>
    ''' Passed to the compliance query with IdPlanAuditoria, so it must also be set before
    ''' rendering.
    ''' </summary>
    Public Property IdEstudioArea() As Integer
        Set(ByVal value As Integer)
            _idEstudioArea = value
        End Set
        Get
            Return _idEstudioArea
        End Get
    End Property

    ''' <summary>
    ''' Called by name from the expression "=CumplPE()" in TextBox5, so renaming it breaks that text
    ''' box.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function
    ''' <summary>
    ''' Called by name from the expression "=Oficina()" in TextBox8.
    ''' </summary>
    Public Shared Function Oficina() As String
        Return My.Resources.Idioma.Oficinas
    End Function
    ''' <summary>
    ''' Runs when the chart requests data during rendering. It builds two bar series from one query
    ''' result. The first series shows compliance per office, with each bar coloured by value, and
    ''' adds one axis label per row. The second series shows residual risk in a single fill. Both
    ''' loops walk the same table, so item k of each series and axis item k describe the same
    ''' office.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = 512
        ' With the legend hidden, the two series can be told apart only by their fill colours.
        Chart1.Legend.Visible = False


        'creando una consulta por oficina y riesgo
        'los valores los dejo temporales para poederlos extraer a un area comun
        Dim bl As LogicaNegocio.AuditoriaSGR.IAuditoriaSGR
        Dim ser1 As New Telerik.Reporting.Charting.ChartSeries
        ' Series and axis items are cleared first so that a repeated data request rebuilds the
        ' chart instead of adding to it.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        ser1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        ser1.Appearance.LabelAppearance.Position.AlignedPosition = 32
        ser1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        ser1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside
        ' The business service is fetched from the service locator on each data request. If the
        ' service is not an IAuditoriaSGR, the CType cast throws out of this handler.
        bl = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), LogicaNegocio.AuditoriaSGR.IAuditoriaSGR)
        ' Uses IdPlanAuditoria and IdEstudioArea as they are at this moment, which is zero for any
        ' property the caller never set. An empty table leaves both series without items;
        ' InitializeComponent turns on the plot area's empty-series message for the chart.
        Dim objResult As DsEstudioOficina = bl.ConsultarPorcentajeCumplimientoControlesPorOficinas(Me.IdPlanAuditoria, Me.IdEstudioArea)
        Dim dr As DsEstudioOficina.TblEstudioOficinaRow

        ' Holds the position of the bar just added, so ser1.Item can reach it; each colour branch
        ' advances it after setting the fill.
        Dim indice As Integer = 0
        For Each dr In objResult.TblEstudioOficina
            ' The item is added before the colour test, so ser1.Item(indice) in the branches
            ' refers to this row's bar.
            ser1.AddItem(dr.proteccionExistenteMonitoreo)
            ' Bands are under 40 red, 40 up to under 80 yellow, and 80 up to 100 green; fractional
            ' values such as 39.5 fall in the lower band.
            If dr.proteccionExistenteMonitoreo < 40 Then
                ' MainColor and SecondColor make up the bar fill. For example, a value of 25
                ' passes the first test and gets red over dark red.
                ser1.Item(indice).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                ser1.Item(indice).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                ' Sets the label colour for the whole series, not for this bar, and repeats the
                ' colour set before the loop.
                ser1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                indice = indice + 1
            ElseIf 39 < dr.proteccionExistenteMonitoreo And dr.proteccionExistenteMonitoreo < 80 Then

                ' A value of 60 fails the first test and then passes 39 < 60 < 80, so it gets
                ' yellow over gold.
                ser1.Item(indice).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                ser1.Item(indice).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                ser1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                indice = indice + 1
            ElseIf 79 < dr.proteccionExistenteMonitoreo And dr.proteccionExistenteMonitoreo < 100.01 Then
                ' A value of 80 reaches this branch because the earlier test needs a value below
                ' 80. A value of 100 passes 79 < 100 < 100.01, so both get light green over green.
                ser1.Item(indice).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                ser1.Item(indice).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                ser1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                indice = indice + 1
            End If

            'Elimina el texto del inicio para el nombre
            Dim i As Integer
            ' Collects the shortened words and becomes this row's axis label.
            Dim name As String = ""
            Dim txtname As String = ""
            Dim cadena As String = dr.nombreOficina
            ' Only the first four words are used, and each must be longer than four letters. It is
            ' cut to four letters with a leading space, so "Oficina Regional Centro Norte Sur"
            ' becomes " Ofic Regi Cent Nort". A name made only of short words gives an empty
            ' label.
            Dim partes() As String = Split(cadena)
            ' Split on the default space keeps empty parts. With a double space, an empty part
            ' still takes one of the four positions counted by i.
            For i = 0 To partes.Length - 1
                If (partes(i) <> "") Then
                    If i < 4 Then
                        If partes(i).Count > 4 Then
                            ' Remove(4) keeps the first four characters, so "Regional" becomes
                            ' "Regi".
                            txtname = partes(i).Remove(4)
                            name = name + " " + txtname
                        End If
                    End If
                End If
            Next

            ' Labels are added in the same order as the bars, so axis item k names bar k.
            Chart1.PlotArea.XAxis.AddItem(name)
        Next
        ' Added after the loop, so the series joins the chart with all of its rows.
        Chart1.Series.Add(ser1)

        ' ser1 now refers to a new series for residual risk, while the compliance series stays in
        ' Chart1.Series.
        ser1 = New Telerik.Reporting.Charting.ChartSeries
        ser1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar


        ' Every residual risk bar gets this one fill, unlike the colours set per value in the
        ' first series.
        ser1.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        ser1.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        ser1.Appearance.LabelAppearance.Position.AlignedPosition = 32
        ser1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        ser1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside


        ' The same rows in the same order, so each residual risk bar lines up with the compliance
        ' bar and the label at the same position.
        For Each dr In objResult.TblEstudioOficina
            ' Residual risk values are plotted as returned, without colour bands.
            ser1.AddItem(dr.riesgoResidualMonitoreo)

        Next
        'Justificar el valor...al centro.
        Chart1.PlotArea.XAxis.AutoScale = False
        ' Axis settings are applied after both series are built. With AutoScale off, the axis
        ' shows the labels added in the first loop instead of generating its own.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = 0
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' Added last, so residual risk follows the compliance series in each office's group of
        ' bars.
        Chart1.Series.Add(ser1)
    End Sub
End Class
