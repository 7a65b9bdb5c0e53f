Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.ComponentModel
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Seguridad

''' <summary>
''' Builds a chart report showing two bar series for each category returned for a given company and
''' monitoring. The caller sets IdEmpresa and IdMonitoreoBcp, and the constructor lays out the
''' sections and items. When the chart raises NeedDataSource, the handler queries the service,
''' colours the porcentajePE bars by threshold, adds a plain porcentajeRR series and writes a
''' shortened label per row on the X axis. Both captions come from resource strings through shared
''' functions that the text box expressions call.
''' </summary>
Public Class ReporteGraficaPEPorCategoria
    Inherits Telerik.Reporting.Report
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    ''' <summary>
    ''' Declared WithEvents so the Handles clause on Chart1_NeedDataSource can bind the handler that
    ''' fills the chart at render time.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Backing field for IdEmpresa; it stays 0 unless the caller assigns the property, and is
    ''' passed as the first query argument.
    ''' </summary>
    Private _idEmpresa As Integer
    ''' <summary>
    ''' Backing field for IdMonitoreoBcp, passed as the second query argument.
    ''' </summary>
    Private _idMonitoreoBcp As Integer

    'INICIO: Requerido por el Diseñador de Telerik
    'NOTA: el siguiente procedimiento es necesario para el Diseñador de Telerik
    'Se puede modificar usando el Diseñador de Telerik.  
    'No lo modifique con el editor de código.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaPEPorCategoria))
        Dim ChartMarginsTitle2 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim Corners1 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners
        Dim ChartMargins2 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection
        Me.DetailSection1 = New Telerik.Reporting.DetailSection
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection
        Me.Chart1 = New Telerik.Reporting.Chart
        Me.TextBox1 = New Telerik.Reporting.TextBox
        Me.txtTitulo = New Telerik.Reporting.TextBox
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.132275134325027R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(10.0469903945923R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Chart1, Me.TextBox1, Me.txtTitulo})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.132275134325027R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Name = "PageFooterSection1"
        '
        'Chart1
        '
        Me.Chart1.BitmapResolution = 96
        ChartMarginsTitle2.Bottom = CType(resources.GetObject("ChartMarginsTitle2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Left = CType(resources.GetObject("ChartMarginsTitle2.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Right = CType(resources.GetObject("ChartMarginsTitle2.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Top = CType(resources.GetObject("ChartMarginsTitle2.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.ChartTitle.Appearance.Dimensions.Margins = ChartMarginsTitle2
        Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Me.Chart1.ChartTitle.Appearance.Visible = False
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart1.ChartTitle.Visible = False
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.IntelligentLabelsEnabled = True
        Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.699999988079071R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.105820104479790R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.Gray
        Corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Rounded
        Corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Rounded
        Corners1.RoundSize = 6
        Corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Rounded
        Corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Rounded
        Me.Chart1.PlotArea.Appearance.Corners = Corners1
        ChartMargins2.Bottom = CType(resources.GetObject("ChartMargins2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Left = CType(resources.GetObject("ChartMargins2.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Right = CType(resources.GetObject("ChartMargins2.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Top = CType(resources.GetObject("ChartMargins2.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = ChartMargins2
        Me.Chart1.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        Me.Chart1.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
        Me.Chart1.PlotArea.Appearance.Position.Auto = False
        Me.Chart1.PlotArea.Appearance.Position.X = 57.1!
        Me.Chart1.PlotArea.Appearance.Position.Y = 17.45!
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
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.1204347610474R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.24698925018311R, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.699999988079071R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.3915348052978R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.1204366683960R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.520335435867310R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox1.Style.Font.Italic = True
        Me.TextBox1.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox1.Value = "=Categoria()"
        '
        'txtTitulo
        '
        Me.txtTitulo.Angle = 270.0R
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0121692884713411R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.132275134325027R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.64699000120163R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.22043418884277R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.txtTitulo.Style.Font.Bold = False
        Me.txtTitulo.Style.Font.Italic = False
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.txtTitulo.Value = "=CumplPE()"
        '
        'ReporteGraficaPEPorCategoria
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.53968262672424R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.53968262672424R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.53968262672424R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.53968262672424R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.PageSettings.PaperSize = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(21.5873012542725R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(27.936508178711R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(15.8735456466675R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property

    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            _idMonitoreoBcp = value
        End Set
    End Property
    
    ''' <summary>
    ''' InitializeComponent only sets layout and styling; the chart gets no data until
    ''' NeedDataSource fires during rendering.
    ''' </summary>
    Public Sub New()
        'Llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Public Shared is required because the txtTitulo expression "=CumplPE()" calls this.
    ''' </summary>
    Public Shared Function CumplPE() As String
        ' The caption is drawn in txtTitulo, which is rotated 270 degrees and sits in the narrow
        ' strip left of the chart.
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

    ''' <summary>
    ''' Public Shared is required because the TextBox1 expression "=Categoria()" calls this.
    ''' </summary>
    Public Shared Function Categoria() As String
        ' The caption is drawn in TextBox1, centred under the chart across its full width.
        Return My.Resources.Idioma.Categorias
    End Function

    'INICIO: Bloque implementado por ReportVersionConverter
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomLeft
        ' The legend is hidden, so the bottom-left position set just above takes effect only if it
        ' is made visible.
        Chart1.Legend.Visible = False

        Dim serieBarra As New ChartSeries
        ' Clearing first makes every NeedDataSource call start from an empty chart instead of
        ' appending to earlier series and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serieBarra.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        serieBarra.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
        serieBarra.Appearance.TextAppearance.TextProperties.Color = Color.Black
        '-----------------------------------------------------------------------------------
        serieBarra.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        '-----------------------------------------------------------------------------------
        Dim impDao As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' IdEmpresa and IdMonitoreoBcp must be set before the report is rendered.
        Dim ds As DsCategoriaMonitoreoBcp = impDao.ConsultarProteccionExtenteDeCategoriasEnMonitoreoActual(IdEmpresa, IdMonitoreoBcp)
        ' Index of the last coloured item in serieBarra, used to style that item right after it is
        ' added.
        Dim i As Int32 = 0
        ' serieBarra(i) must be the item just added. i advances only inside a matched branch, so
        ' it stays equal to the item index only while every value falls in one of the three
        ' ranges.
        For Each fila As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In ds.TblCategoriaMonitoreoBcp
            ' AddItem appends, so before any unmatched row the new item's index equals the number
            ' of earlier rows, which is what i holds.
            serieBarra.AddItem(Convert.ToDouble(fila.porcentajePE))

            ' Thresholds: below 40 is red, 40 up to 80 is yellow, 80 up to 100.01 is green. For
            ' example, 39.5 is red, 79.5 is yellow and 100 is green.
            If Convert.ToDouble(fila.porcentajePE) < 40 Then
                ' Fill colours are set on the single item, so each bar can differ from the others
                ' in the same series.
                serieBarra(i).Appearance.FillStyle.MainColor = Color.Red
                serieBarra(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                serieBarra.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            ElseIf 39 < Convert.ToDouble(fila.porcentajePE) And Convert.ToDouble(fila.porcentajePE) < 80 Then
                serieBarra(i).Appearance.FillStyle.MainColor = Color.Yellow
                serieBarra(i).Appearance.FillStyle.SecondColor = Color.Gold
                serieBarra.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            ElseIf 79 < Convert.ToDouble(fila.porcentajePE) And Convert.ToDouble(fila.porcentajePE) < 100.01 Then
                serieBarra(i).Appearance.FillStyle.MainColor = Color.LightGreen
                serieBarra(i).Appearance.FillStyle.SecondColor = Color.Green
                serieBarra.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            End If

            ''Agregar categorias partidas      
            Dim cad As String = ""
            ' Row values come from the typed dataset, so the label text follows the order of rows
            ' in TblCategoriaMonitoreoBcp.
            Dim cadena As String = fila.descripcionCategoria
            Dim palabras As String()
            Dim tmp As String

            ' The label keeps only words at split positions 0 to 3 that are longer than 4
            ' characters, each cut to 4 characters and preceded by a space. For example,
            ' "Tecnologia de la Informacion" becomes " Tecn Info". Empty tokens from double spaces
            ' still use up a position, and a name made only of short words gives an empty label.
            palabras = Split(cadena, " ")
            For a As Integer = 0 To palabras.Length - 1

                If palabras(a) <> "" Then
                    If a < 4 Then
                        ' Count here is the number of characters in the word, the same as its
                        ' Length.
                        If palabras(a).Count > 4 Then
                            ' Remove(4) drops everything from index 4 on, keeping the first four
                            ' characters; "Informacion" gives "Info".
                            tmp = palabras(a).Remove(4)
                            cad += " " & tmp
                        End If
                    End If
                End If
            Next
            ' One axis item is added per row, even when cad is empty, so label k stays under bar
            ' k.
            Chart1.PlotArea.XAxis.AddItem(cad)
            ''
        Next

        ' Adding after the loop means the series already holds every item and its per-item colour.
        Chart1.Series.Add(serieBarra)


        '-----------------------------------------------------------------------------------
        serieBarra = New ChartSeries
        serieBarra.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieBarra.Appearance.FillStyle.MainColor = Color.Snow
        serieBarra.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serieBarra.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
        serieBarra.Appearance.TextAppearance.TextProperties.Color = Color.Black

        serieBarra.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        ' This reads the same table in the same order as the first loop, so recovery bar k lines
        ' up with axis label k.
        For Each fila As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In ds.TblCategoriaMonitoreoBcp
            ' The values are added unchanged; unlike the first series, this one sets no per-item
            ' colour.
            serieBarra.AddItem(Convert.ToDouble(fila.porcentajeRR))
        Next

        ' AutoScale is off so the axis shows the category labels added above.
        Chart1.PlotArea.XAxis.AutoScale = False
        ' Automatic placement is turned off so the fixed offset and rotation below apply to the
        ' category labels.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' Rotating to 290 degrees slants the labels so that several short labels fit under narrow
        ' bars.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' This series is added second, after the porcentajePE series, so both bars for a category
        ' share one axis label.
        Chart1.Series.Add(serieBarra)

    End Sub
    'FIN: Bloque implementado por ReportVersionConverter    


End Class
