' Renders a percentage stacked-bar chart of protection coverage for one area type within one
' monitoring, listing either activities or categories. The caller sets IdTipoArea, IdMonitoreoBcp
' and IdPagina before rendering. When the chart asks for data, Chart1_NeedDataSource fetches rows
' from the monitoring service obtained through LocalizadorServicios and builds two series whose
' items pair up by position with the axis labels. A vertical text box beside the chart takes its
' text from CumplPE through a report expression, and Area maps a page number to a caption
' resource.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio


Public Class ReporteGraficaPEPorTipoArea2doNivel
    Inherits Telerik.Reporting.Report

    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    ''' <summary>
    ''' Declared WithEvents so Chart1_NeedDataSource can handle its NeedDataSource event; the
    ''' designer sets only styling, and series and axis items are added at run time.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
    ''' <summary>
    ''' Rotated 270 degrees and sized tall and narrow in InitializeComponent, so it reads as a
    ''' vertical title down the left edge; its Value expression calls CumplPE.
    ''' </summary>
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaPEPorTipoArea2doNivel))
        Dim chartMarginsTitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim corners1 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners
        Dim chartMargins1 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins
        Dim reportParameter4 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection
        Me.DetailSection1 = New Telerik.Reporting.DetailSection
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection
        Me.Chart1 = New Telerik.Reporting.Chart
        Me.txtTitulo = New Telerik.Reporting.TextBox
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(9.788060188293457, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Chart1, Me.txtTitulo})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Name = "PageFooterSection1"
        '
        'Chart1
        '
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
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7407407760620117, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(-0.052910052239894867, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.Gray
        corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Square
        corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Square
        corners1.RoundSize = 6
        corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Square
        corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Square
        Me.Chart1.PlotArea.Appearance.Corners = corners1
        chartMargins1.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartMargins1.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartMargins1.Right = CType(resources.GetObject("ChartMargins1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartMargins1.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = chartMargins1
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
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.120434761047363, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.246989250183105, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'txtTitulo
        '
        Me.txtTitulo.Angle = 270.0R
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.052910052239894867, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(-0.026455026119947433, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.220434188842773, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.txtTitulo.Style.Font.Bold = False
        Me.txtTitulo.Style.Font.Italic = False
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.txtTitulo.Value = "=CumplPE()"
        '
        'ReporteGraficaPEPorTipoArea2doNivel
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        reportParameter4.Name = "IdPagina"
        reportParameter4.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(reportParameter4)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(15.920635223388672R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub


    ''' <summary>
    ''' Area type passed to both service queries; it is read only in Chart1_NeedDataSource, so it
    ''' must be set before the chart requests data.
    ''' </summary>
    Private _idTipoArea As Integer
    Public Property IdTipoArea() As Integer
        Set(ByVal value As Integer)
            _idTipoArea = value
        End Set
        Get
            Return _idTipoArea
        End Get
    End Property
    ''' <summary>
    ''' Monitoring identifier passed alongside IdTipoArea to each service query.
    ''' </summary>
    Private _idMonitoreoBcp As Integer
    Public Property IdMonitoreoBcp() As Integer
        Set(ByVal value As Integer)
            _idMonitoreoBcp = value
        End Set
        Get
            Return _idMonitoreoBcp
        End Get
    End Property
    ''' <summary>
    ''' Chooses the data set: 1 for activities, 2 for categories. For any other value no service
    ''' call is made, the PE series is never added, and only an empty RR series is.
    ''' </summary>
    Private _idPagina As Integer
    Public Property IdPagina() As Integer
        Set(ByVal value As Integer)
            _idPagina = value
        End Set
        Get
            Return _idPagina
        End Get
    End Property


    ''' <summary>
    ''' Inicializa los parámetros de la pagina
    ''' </summary>
    ''' <param name="IdPagina">Id de la pagina</param>
    Protected Sub InicializarPagina(ByVal IdPagina As Integer)
        ' Writes the report parameter declared in InitializeComponent; the IdPagina property that
        ' the chart handler reads is a separate field and is not changed here.
        Me.ReportParameters("IdPagina").Value = IdPagina
    End Sub

    ''' <summary>
    '''     Constructor de la clase
    ''' </summary>
    Public Sub New()
        ' Esta llamada es exigida por el Diseñador.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Regresa la propiedad concatenar Actividad o Categoria según la pagina
    ''' </summary>
    Public Shared Function Area(ByVal IdPagina As Integer) As String
        Try
            ' Page 1 yields the activity caption; every other value, zero and negatives included,
            ' yields the categories caption.
            If IdPagina = 1 Then
                Return String.Format(My.Resources.Idioma.Actividad)
            Else
                Return String.Format(My.Resources.Idioma.Categorias)
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Regresa la propiedad del nombre de la gráfica
    ''' </summary>
    Public Shared Function CumplPE() As String
        ' Reached through the expression =CumplPE() on txtTitulo, which the report engine resolves
        ' against public shared functions of the report class.
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

    Private Sub Chart1_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart1.NeedDataSource

        Dim cadTextActividad As String
        Dim iniciales As String
        Dim cst As String
        Dim cs As Integer


        Dim descripcionActividad As String
        Dim descripcionCategoria As String


        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        Chart1.Legend.Visible = False


        Dim Valores2 As New Telerik.Reporting.Charting.ChartSeries


        ' Clearing first keeps series and axis labels from piling up if the data source is
        ' requested more than once.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        ' StackedBar100 scales the items that share an index across all series to fill one whole
        ' bar, so PE here and RR in Valores3 split each bar by their ratio: PE 30 with RR 70 shows
        ' 30% coloured and 70% pale, while PE 60 with RR 60 shows half and half.
        Valores2.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar100
        Valores2.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        Valores2.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Valores2.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        ' CType throws InvalidCastException if the located service does not implement
        ' IMonitoreoBcp.
        Dim servicioMonitoreo As LogicaNegocio.BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), LogicaNegocio.BCP.IMonitoreoBcp)

        '------------------------------ Inicio Proteccion Extensiva de Actividades-----------------------------------------
        If IdPagina = 1 Then

            Dim proteccionExtensivaActividades As DsTipoAreaMonitoreo = servicioMonitoreo.ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual(Me.IdTipoArea, Me.IdMonitoreoBcp)

            Dim contador As Integer

            ' contador follows the index of the item just added so that item can be recoloured; it
            ' advances only when one of the three bands matches.
            contador = 0


            For Each filaActividad As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In proteccionExtensivaActividades.TblTipoAreaMonitoreo
                Valores2.AddItem(Convert.ToDouble(filaActividad.porcentajePE))


                ' The bands overlap at their edges and the first match wins: 39.5 is red because
                ' it is below 40, 79.5 is yellow, and 80 and 100 are green. A value of 100.01 or
                ' above matches no band, so nothing is coloured and contador stays put.
                If Convert.ToDouble(filaActividad.porcentajePE) < 40 Then
                    Valores2(contador).Appearance.FillStyle.MainColor = Color.Red
                    Valores2(contador).Appearance.FillStyle.SecondColor = Color.DarkRed
                    Valores2.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    contador = contador + 1
                ElseIf 39 < (Convert.ToDouble(filaActividad.porcentajePE)) And (Convert.ToDouble(filaActividad.porcentajePE)) < 80 Then
                    Valores2(contador).Appearance.FillStyle.MainColor = Color.Yellow
                    Valores2(contador).Appearance.FillStyle.SecondColor = Color.Gold
                    Valores2.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    contador = contador + 1
                ElseIf 79 < (Convert.ToDouble(filaActividad.porcentajePE)) And (Convert.ToDouble(filaActividad.porcentajePE)) < 100.01 Then
                    Valores2(contador).Appearance.FillStyle.MainColor = Color.LightGreen
                    Valores2(contador).Appearance.FillStyle.SecondColor = Color.Green
                    Valores2.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    contador = contador + 1
                End If

                ' The label keeps the first four letters of each word longer than four characters
                ' among the first four split positions, each preceded by a space: Gestion de
                ' recursos humanos gives " Gest recu huma". Empty pieces produced by doubled
                ' spaces still use up one of the four positions.
                cadTextActividad = ""

                '-----------------------------------------Inicio Iniciales de actividades-------------------------------

                descripcionActividad = filaActividad.descripcionActividad
                Dim words() As String = Split(descripcionActividad, " ")

                For cs = 0 To words.Length - 1

                    If words(cs) <> "" Then
                        If cs < 4 Then
                            If words(cs).Count() > 4 Then
                                iniciales = words(cs)
                                cst = iniciales.Remove(4)

                                cadTextActividad = cadTextActividad + " " + cst
                            End If
                        End If


                    End If

                Next


                ' One axis label is added per row, which keeps the labels aligned by index with
                ' the series items.
                Chart1.PlotArea.XAxis.AddItem(cadTextActividad)
            Next
            Chart1.Series.Add(Valores2)

            '------------------------------ Fin Proteccion Extensiva de Actividades-----------------------------------------
        ElseIf IdPagina = 2 Then

            '------------------------------ Inicio Proteccion Extensiva de Categorias-----------------------------------------
            Dim proteccionExtensivaCategorias As DsTipoAreaMonitoreo = servicioMonitoreo.ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual(Me.IdTipoArea, Me.IdMonitoreoBcp)

            Dim contador As Integer

            contador = 0


            ' Applies the same banding, counter and label abbreviation as the activity branch,
            ' using category rows and descripcionCategoria.
            For Each filaCategoria As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In proteccionExtensivaCategorias.TblTipoAreaMonitoreo

                Valores2.AddItem(Convert.ToDouble(filaCategoria.porcentajePE))
                If Convert.ToDouble(filaCategoria.porcentajePE) < 40 Then

                    Valores2(contador).Appearance.FillStyle.MainColor = Color.Red
                    Valores2(contador).Appearance.FillStyle.SecondColor = Color.DarkRed
                    Valores2.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    contador = contador + 1
                ElseIf 39 < Convert.ToDouble(filaCategoria.porcentajePE) And Convert.ToDouble(filaCategoria.porcentajePE) < 80 Then

                    Valores2(contador).Appearance.FillStyle.MainColor = Color.Yellow
                    Valores2(contador).Appearance.FillStyle.SecondColor = Color.Gold
                    Valores2.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    contador = contador + 1
                ElseIf 79 < Convert.ToDouble(filaCategoria.porcentajePE) And Convert.ToDouble(filaCategoria.porcentajePE) < 100.01 Then

                    Valores2(contador).Appearance.FillStyle.MainColor = Color.LightGreen
                    Valores2(contador).Appearance.FillStyle.SecondColor = Color.Green
                    Valores2.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    contador = contador + 1
                End If

                cadTextActividad = ""

                '-----------------------------------------Inicio Iniciales de categorias-------------------------------

                descripcionCategoria = filaCategoria.descripcionCategoria
                Dim words() As String = Split(descripcionCategoria, " ")

                For cs = 0 To words.Length - 1

                    If words(cs) <> "" Then
                        If cs < 4 Then
                            If words(cs).Count() > 4 Then
                                iniciales = words(cs)
                                cst = iniciales.Remove(4)

                                cadTextActividad = cadTextActividad + " " + cst
                            End If
                        End If


                    End If

                Next


                Chart1.PlotArea.XAxis.AddItem(cadTextActividad)
                '------------------------------------------Fin Iniciales de categorias--------------------------------
            Next
            Chart1.Series.Add(Valores2)
            '------------------------------ Fin Proteccion Extensiva de Categorias-----------------------------------------

        End If

        '-----------------------Fin Proteccion extensiva------------------------

        Dim Valores3 As New Telerik.Reporting.Charting.ChartSeries
        ' Second stacked series holding porcentajeRR, drawn in pale colours and stacked after the
        ' coloured PE segment of each bar.
        Valores3.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar100
        Valores3.Appearance.FillStyle.MainColor = Color.Snow

        Valores3.Appearance.FillStyle.SecondColor = Color.AliceBlue

        Valores3.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        Valores3.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Valores3.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        '------------------------------ Inicio Proteccion Extensiva de Actividades-----------------------------------------

        If IdPagina = 1 Then
            ' The service is queried again instead of reusing the earlier rows, so RR items pair
            ' correctly with the PE items and axis labels only if both calls return rows in the
            ' same order.
            Dim proteccionExtensivaActividadesRRcolor As DsTipoAreaMonitoreo = servicioMonitoreo.ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual(Me.IdTipoArea, Me.IdMonitoreoBcp)

            For Each filaActividad As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In proteccionExtensivaActividadesRRcolor.TblTipoAreaMonitoreo
                Valores3.AddItem(Convert.ToDouble(filaActividad.porcentajeRR))
            Next
            '------------------------------ Fin Proteccion Extensiva de Actividades-----------------------------------------
        ElseIf IdPagina = 2 Then

            '------------------------------ Inicio Proteccion Extensiva de Categorias-----------------------------------------
            Dim proteccionExtensivaCategoriasRRcolor As DsTipoAreaMonitoreo = servicioMonitoreo.ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual(Me.IdTipoArea, Me.IdMonitoreoBcp)

            For Each filaCategoria As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In proteccionExtensivaCategoriasRRcolor.TblTipoAreaMonitoreo
                Valores3.AddItem(Convert.ToDouble(filaCategoria.porcentajeRR))
            Next

            '------------------------------ Fin Proteccion Extensiva de Categorias-----------------------------------------
        End If

        ' With AutoScale off, the axis shows the text items added above instead of generated
        ' numeric ticks.
        Chart1.PlotArea.XAxis.AutoScale = False


        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False

        ' Labels are placed manually and rotated to 290 degrees, which slants the abbreviated
        ' names.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' Added last so it stacks after the PE series; for a page number other than 1 or 2 it is
        ' the only series and has no items.
        Chart1.Series.Add(Valores3)

    End Sub


End Class
