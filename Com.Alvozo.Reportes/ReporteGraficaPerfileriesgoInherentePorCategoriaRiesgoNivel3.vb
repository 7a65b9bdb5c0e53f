''' <summary>
''' Bar chart of threats per loss range for one study, risk category and level, with localized
''' captions on both axes.
''' </summary>
Public Class ReporteGraficaPerfileriesgoInherentePorCategoriaRiesgoNivel3
    Inherits Telerik.Reporting.Report

    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The designer sets only appearance here; bars and labels are added at render time by
    ''' Chart1_NeedDataSource.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart

    ''' <summary>
    ''' Query filters, set through the public properties; each stays 0 until its property is
    ''' assigned.
    ''' </summary>
    Private _idEstudio As Integer
    Private _idCategoriaRiesgo As Integer
    Private _idNivel As Integer

    'Required by the Telerik Reporting Designer
    Private Sub InitializeComponent()
        Dim chartmargins1 As Telerik.Reporting.Charting.Styles.ChartMargins
        Dim chartmarginstitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim chartpaddings1 As Telerik.Reporting.Charting.Styles.ChartPaddings = New Telerik.Reporting.Charting.Styles.ChartPaddings
        Dim corners1 As Telerik.Reporting.Charting.Styles.Corners
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteGraficaPerfileriesgoInherentePorCategoriaRiesgoNivel3))
        chartmarginstitle1 = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        corners1 = New Telerik.Reporting.Charting.Styles.Corners
        chartmargins1 = New Telerik.Reporting.Charting.Styles.ChartMargins
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection
        Me.DetailSection1 = New Telerik.Reporting.DetailSection
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection
        Me.TextBox1 = New Telerik.Reporting.TextBox
        Me.txtTitulo = New Telerik.Reporting.TextBox
        Me.Chart1 = New Telerik.Reporting.Chart
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(9.9412698745727539R, Telerik.Reporting.Drawing.UnitType.Cm)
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
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.72645479440689087R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.2329044342041016R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.04127025604248R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.52033543586730957R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox1.Style.Font.Italic = True
        Me.TextBox1.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox1.Value = "=RangoPerdida()"
        '
        'txtTitulo
        '
        Me.txtTitulo.Angle = 270.0R
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.64699000120162964R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.2204341888427734R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.txtTitulo.Style.Font.Bold = False
        Me.txtTitulo.Style.Font.Italic = False
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.txtTitulo.Value = "=NumeroAmenazas()"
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
        Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Me.Chart1.ChartTitle.Appearance.Visible = False
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart1.ChartTitle.Visible = False
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.IntelligentLabelsEnabled = True
        Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.69999980926513672R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
        corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Square
        corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Square
        corners1.RoundSize = 6
        corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Square
        corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Square
        Me.Chart1.PlotArea.Appearance.Corners = corners1
        chartmargins1.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Right = CType(resources.GetObject("ChartMargins1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = chartmargins1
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
        'ReporteGraficaPerfileriesgoInherentePorCategoriaRiesgoNivel3
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.5396826267242432R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.5396826267242432R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.5396826267242432R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.5396826267242432R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(14.873544692993164R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Telerik Reporting Designer.
        InitializeComponent()

    End Sub

#Region "Se definen las propiedades a utilizar en el consumo del reporte"
    ''' <summary>
    ''' Id del estudio a consultar
    ''' </summary>
    ''' <value>Id del estudio (int)</value>
    ''' <returns>Retorna el Id del estudio con el que se hará la consulta (int: read/write)</returns>
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            _idEstudio = value
        End Set
    End Property

    ''' <summary>
    ''' Id de la categoria riesgo a consultar
    ''' </summary>
    ''' <value>Id de la categoria riesgo (int)</value>
    ''' <returns>Retorna el Id de la categoria riesgo (int: read/write)</returns>
    Public Property IdCategoriaRiesgo() As Integer
        Get
            Return _idCategoriaRiesgo
        End Get
        Set(ByVal value As Integer)
            _idCategoriaRiesgo = value
        End Set
    End Property

    ''' <summary>
    ''' Id del nivel de la categoria riesgo a consultar
    ''' </summary>
    ''' <value>Id del nivel de la categoria riesgo (int)</value>
    ''' <returns>Retorna el Id del nivel de la categoria riesgo (int: read/write)</returns>
    Public Property IdNivel() As Integer
        Get
            Return _idNivel
        End Get
        Set(ByVal value As Integer)
            _idNivel = value
        End Set
    End Property

#End Region

#Region "Se definen metodos estaticos para el acceso desde el tag value de las controles del reporte"

    ''' <summary>
    ''' Permite retornar el texto a mostrar en el control 
    ''' </summary>
    ''' <returns>Retorna el mensaje definido en el archivo de recursos (System.String)</returns>
    Public Shared Function NumeroAmenazas() As System.String
        ' Shared so the text box expression "=NumeroAmenazas()" can call it by name; renaming
        ' this function breaks that expression.
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    ''' <summary>
    ''' Permite retornar el texto a mostrar en el control 
    ''' </summary>
    ''' <returns>Retorna el mensaje definido en el archivo de recursos (System.String)</returns>
    Public Shared Function RangoPerdida() As System.String
        ' Called by name from the expression "=RangoPerdida()" in the caption under the chart,
        ' so the two names must match.
        Return My.Resources.Idioma.RangoPerdida
    End Function

#End Region

#Region "Se implementa el evento que permite realizar la asignación de los valores al data source"
    ''' <summary>
    ''' Builds the chart's only series from the business layer when the chart asks for data, so
    ''' IdEstudio, IdCategoriaRiesgo and IdNivel must be set before the report renders.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        'Se establece la propiedad que define la posición de las estiquetas
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)

        'Se oculta la leyenda
        Chart1.Legend.Visible = False

        'Se limpian las series y etiquetas de una generación anterior
        Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        'Serie de valores que se va añadir para graficar
        Dim riesgos As New Telerik.Reporting.Charting.ChartSeries()

        'Se establece el nombre de la serie
        riesgos.Name = "Riesgos"

        'Se establece el tipo de grafica
        riesgos.Type = CType(1, Telerik.Reporting.Charting.ChartSeriesType)

        'Se establecen los colores para la serie
        riesgos.Appearance.FillStyle.MainColor = System.Drawing.Color.Cyan
        riesgos.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkCyan

        Dim dsRangoPerdidaEstudio As Com.Alvozo.LogicaNegocio.DsRangoPerdidaEstudio 'Dataset que obtiene la información que se va a consultar para mostrar el reporte
        Dim ingresoPerfilRiesgo As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos 'Interface que proporciona acceso a los objetos de negocio.

        'Se hace el llamado de la capa de negocios para realizar la consulta
        ingresoPerfilRiesgo = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaDos), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)
        ' The three ids are passed to the query as they stand; any id not assigned before
        ' rendering is sent as 0.
        dsRangoPerdidaEstudio = ingresoPerfilRiesgo.ConsultarDistribucionAmenazasEnRangosDePerdida(Me.IdEstudio, Me.IdCategoriaRiesgo, Me.IdNivel)

        'Se elabora el ciclo que recorre la información optenida para estableser los valores de la grafica
        For Each row As Com.Alvozo.LogicaNegocio.DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsRangoPerdidaEstudio.TblRangoPerdidaEstudio

            ' A range with no threat total still gets a zero-height bar, so every row adds
            ' exactly one series value and one axis label and the two stay in step.
            If row.IstotalAmenazasPorNivelNull() Then
                riesgos.AddItem(0.0R)
                ' The label joins both bounds with a hyphen; bounds 0 and 1000 give "0-1000".
                Me.Chart1.PlotArea.XAxis.AddItem(row.valorInicial & "-" & row.valorFinal)
            Else
                riesgos.AddItem(CDbl(row.totalAmenazasPorNivel))
                Me.Chart1.PlotArea.XAxis.AddItem(row.valorInicial & "-" & row.valorFinal)
            End If

        Next

        'Se establece la forma como se organizaran las estiquetas del eje X
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)

        'Se establece el angulo de rotación de las etiquetas del eje X
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Turns the X labels to read vertically, like the rotated txtTitulo caption beside the
        ' chart.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 270.0!

        'Se deshabilita el autoscale del eje X
        Me.Chart1.PlotArea.XAxis.AutoScale = False

        'Se establece que el eje x se visualice
        Me.Chart1.PlotArea.XAxis.Visible = CType(1, Telerik.Reporting.Charting.Styles.ChartAxisVisibility)

        'Seagrega la serie al Chart
        Chart1.Series.Add(riesgos)

    End Sub
#End Region

End Class
