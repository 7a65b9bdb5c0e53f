Imports System.ComponentModel
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Com.Alvozo.LogicaNegocio
Imports System.Drawing

''' <summary>
''' Builds a Telerik report whose detail band holds a rotated caption, a category caption and a bar
''' chart comparing compliance with residual risk per category. The two captions bind to the shared
''' functions through the text box expressions, so they come from localized resources. Data loads
''' only when Chart1 raises NeedDataSource. The handler then queries the audit service with
''' IdPlanAuditoria, which the caller must set first. It walks the returned table twice, once for
''' colour-banded compliance bars with shortened category labels and once for residual-risk bars,
''' keeping row order aligned between the two series and the axis labels.
''' </summary>
Public Class ReporteGraficaCumplControlPorCategoria
    Inherits Telerik.Reporting.Report

    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents Chart1 As Telerik.Reporting.Chart

    Private _idEmpresa As Integer
    Private _idPlanAuditoria As Integer

    Private Sub InitializeComponent()
        Dim ChartMargins2 As Telerik.Reporting.Charting.Styles.ChartMargins
        Dim ChartMarginsTitle2 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
        Dim Corners2 As Telerik.Reporting.Charting.Styles.Corners
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaCumplControlPorCategoria))
        Corners2 = New Telerik.Reporting.Charting.Styles.Corners()
        ChartMargins2 = New Telerik.Reporting.Charting.Styles.ChartMargins()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.TextBox5 = New Telerik.Reporting.TextBox()
        Me.TextBox8 = New Telerik.Reporting.TextBox()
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
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(8.241270065307617R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox5, Me.TextBox8, Me.Chart1})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Name = "PageFooterSection1"
        '
        'TextBox5
        '
        Me.TextBox5.Angle = 270.0R
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.026455026119947433R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.06772490590810776R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.559059143066406R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox5.Style.Font.Bold = False
        Me.TextBox5.Style.Font.Italic = False
        Me.TextBox5.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox5.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox5.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox5.Value = "=CumplPE()"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7142857313156128R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.660317420959473R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.120436668395996R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5203354358673096R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox8.Style.Font.Italic = True
        Me.TextBox8.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox8.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox8.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox8.Value = "=Categoria()"
        '
        'Chart1
        '
        Me.Chart1.BitmapResolution = 96.0!
        ChartMarginsTitle2.Bottom = CType(resources.GetObject("ChartMarginsTitle2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Left = CType(resources.GetObject("ChartMarginsTitle2.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Right = CType(resources.GetObject("ChartMarginsTitle2.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Top = CType(resources.GetObject("ChartMarginsTitle2.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.ChartTitle.Appearance.Dimensions.Margins = ChartMarginsTitle2
        Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = CType(2, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.ChartTitle.Appearance.Visible = False
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart1.ChartTitle.Visible = False
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.IntelligentLabelsEnabled = True
        Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7142857313156128R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.06772490590810776R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.Gray
        Corners2.BottomLeft = CType(1, Telerik.Reporting.Charting.Styles.CornerType)
        Corners2.BottomRight = CType(1, Telerik.Reporting.Charting.Styles.CornerType)
        Corners2.RoundSize = 6
        Corners2.TopLeft = CType(1, Telerik.Reporting.Charting.Styles.CornerType)
        Corners2.TopRight = CType(1, Telerik.Reporting.Charting.Styles.CornerType)
        Me.Chart1.PlotArea.Appearance.Corners = Corners2
        ChartMargins2.Bottom = CType(resources.GetObject("ChartMargins2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Left = CType(resources.GetObject("ChartMargins2.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Right = CType(resources.GetObject("ChartMargins2.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Top = CType(resources.GetObject("ChartMargins2.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = ChartMargins2
        Me.Chart1.PlotArea.Appearance.FillStyle.FillType = CType(0, Telerik.Reporting.Charting.Styles.FillType)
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
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.120434761047363R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.559159278869629R, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'ReporteGraficaCumplControlPorCategoria
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(15.89408016204834R, Telerik.Reporting.Drawing.UnitType.Cm)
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

    ''' <summary>
    ''' The chart query reads this value when the chart requests data, so it must be set before
    ''' rendering. If it is never set, the default 0 is passed to the service.
    ''' </summary>
    Public Property IdPlanAuditoria() As Integer
        Get
            Return _idPlanAuditoria
        End Get
        Set(ByVal value As Integer)
            _idPlanAuditoria = value
        End Set
    End Property

    ''' <summary>
    ''' These are public and shared so the text box expressions "=CumplPE()" and "=Categoria()" can
    ''' call them.
    ''' </summary>
    Public Shared Function CumplPE() As String
        ' Reads a localized resource string, so the caption text follows the resource culture in
        ' effect when the report renders.
        Return My.Resources.Idioma.PorcCumplimiento
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

    ''' <summary>
    ''' Only builds the layout; no data is fetched until Chart1 asks for it.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Rebuilds both series and the X-axis labels from scratch on every request. Label N and the
    ''' Nth item of each series all come from the Nth table row.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, AlignedPositions)
        Chart1.Legend.Visible = False
        Dim auditoriaSgr As LogicaNegocio.AuditoriaSGR.IAuditoriaSGR
        Dim dataDsEstudioCategoria As DsEstudioCategoria
        'Grafica barras
        Dim serie1 As New ChartSeries
        ' Clearing first keeps series and axis labels from piling up if the chart asks for data
        ' again.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serie1.Type = CType(2, ChartSeriesType)
        serie1.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, AlignedPositions)
        serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie1.Appearance.LabelAppearance.LabelLocation = CType(0, StyleSeriesItemLabel.ItemLabelLocation)
        auditoriaSgr = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        ' The result is filtered by plan only; no other report property takes part in the query.
        dataDsEstudioCategoria = auditoriaSgr.ConsultarPorcentajeCumplimientoControlesPorCategorias(IdPlanAuditoria)

        Dim contCat = 0
        Dim categoria As String
        Dim categoriaAbreviado As String
        Dim imp As Integer
        ' Each row adds one bar and one X-axis label in the same order, so label N names bar N.
        For Each fila As DsEstudioCategoria.TblEstudioCategoriaRow In dataDsEstudioCategoria.TblEstudioCategoria
            ' The same figure gives the bar height and, as text, its label. For example, 85.5
            ' gives a bar 85.5 high labelled "85.5", formatted by the current culture.
            serie1.AddItem(Convert.ToDouble(fila.proteccionExistenteMonitoreo), CStr(fila.proteccionExistenteMonitoreo))

            ' Bands: below 40 is red, 40 up to below 80 is yellow, 80 through 100 is green. For
            ' example, 39.5 is red and 79.9 is yellow.
            If Convert.ToDouble(fila.proteccionExistenteMonitoreo) < 40 Then
                serie1.Item(contCat).Appearance.FillStyle.MainColor = Color.Red
                serie1.Item(contCat).Appearance.FillStyle.SecondColor = Color.DarkRed
                ' This resets the text colour of the whole series, not just this item, to the
                ' black already set above.
                serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                ' contCat must equal the index of the item just added, because it is used to
                ' colour that item.
                contCat = contCat + 1
            ElseIf Convert.ToDouble(fila.proteccionExistenteMonitoreo) > 39 And Convert.ToDouble(fila.proteccionExistenteMonitoreo) < 80 Then
                serie1.Item(contCat).Appearance.FillStyle.MainColor = Color.Yellow
                serie1.Item(contCat).Appearance.FillStyle.SecondColor = Color.Gold
                serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contCat = contCat + 1
            ElseIf Convert.ToDouble(fila.proteccionExistenteMonitoreo) > 79 And Convert.ToDouble(fila.proteccionExistenteMonitoreo) < 100.01 Then
                serie1.Item(contCat).Appearance.FillStyle.MainColor = Color.LightGreen
                serie1.Item(contCat).Appearance.FillStyle.SecondColor = Color.Green
                serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contCat = contCat + 1
            End If
            ' Reset for each row so one category's abbreviation never carries into the next label.
            Dim categoAcortado As String = ""

            categoria = fila.descripcionCategoria
            ' Splitting on single spaces yields empty pieces for repeated spaces; these are
            ' skipped but still count toward the four-piece limit.
            Dim partesCategoria As String() = Split(categoria, " ")
            For imp = 0 To partesCategoria.Length - 1
                ' An empty piece falls through with no effect, but its index still advances imp.
                If partesCategoria(imp) = "" Then

                ElseIf imp < 4 Then
                    ' Words of four letters or fewer are dropped, and longer ones are cut to four.
                    ' For example, "Seguridad de la Informacion" becomes " Segu Info". If no word
                    ' is long enough, the label is empty.
                    If partesCategoria(imp).Count() > 4 Then
                        ' Remove(4) keeps the first four characters, so "Informacion" becomes
                        ' "Info".
                        categoriaAbreviado = partesCategoria(imp).Remove(4)
                        categoAcortado = categoAcortado + " " + categoriaAbreviado
                    End If

                End If
            Next
            ' Added even when empty, so the number of axis labels always matches the number of
            ' rows and bars.
            Chart1.PlotArea.XAxis.AddItem(categoAcortado)
        Next
        ' Serie1 is added before serie2, so within each category group the compliance bar comes
        ' first.
        Chart1.Series.Add(serie1)
        'Fin grafica de barras Serie1

        'Grafica Barras Serie2
        Dim serie2 As New ChartSeries()
        serie2.Type = CType(2, ChartSeriesType)
        ' Unlike serie1, every residual-risk bar shares one fixed colour pair, with no banding by
        ' value.
        serie2.Appearance.FillStyle.MainColor = Color.Snow
        serie2.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serie2.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, AlignedPositions)
        serie2.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie2.Appearance.LabelAppearance.LabelLocation = CType(0, StyleSeriesItemLabel.ItemLabelLocation)
        ' The same table is walked again in the same order, so each residual-risk bar sits beside
        ' its category's compliance bar.
        For Each fila As DsEstudioCategoria.TblEstudioCategoriaRow In dataDsEstudioCategoria.TblEstudioCategoria
            ' No label text is passed here, unlike the compliance bars.
            serie2.AddItem(Convert.ToDouble(fila.riesgoResidualMonitoreo))
        Next
        ' With auto scale off, the axis shows the category labels added above instead of generated
        ' numeric ticks.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, AlignedPositions)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' A 290-degree rotation slants the shortened labels so that neighbouring categories
        ' overlap less.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = CType(1, ChartAxisVisibility)
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' Serie2 is added last, after the axis setup, and needs no Clear of its own because the
        ' Series.Clear call above already emptied the chart.
        Chart1.Series.Add(serie2)
        'Fin Grafica serie2 riesgo residual

    End Sub
End Class
