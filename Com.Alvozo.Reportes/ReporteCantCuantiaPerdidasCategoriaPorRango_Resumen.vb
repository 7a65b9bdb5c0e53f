' Builds a summary report of event counts and loss amounts per risk category, filtered either by
' an amount range or by a date range depending on RangoCuantia. Each filter property setter copies
' its value into the report parameter of the same name and then stores it in a backing field. The
' report's NeedDataSource handler reads those fields to query the category data object, adds
' percentages and totals, and binds the rows as "Table"; it also fills the period text and the
' logo. The two chart handlers each run the same query again and plot amounts or counts per
' category id. Shared functions supply localized labels and formatted bounds to report
' expressions, so the filter properties must be set before processing starts.
Imports System.Data
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Processing
Imports System.Drawing
Imports System.Drawing.Imaging
Partial Public Class ReporteCantCuantiaPerdidasCategoriaPorRango_Resumen
        Inherits Telerik.Reporting.Report
        ''' <summary>
        ''' DataSource is cleared so that Telerik raises NeedDataSource at processing time, which is
        ''' where the rows are loaded and bound.
        ''' </summary>
        Public Sub New()
            InitializeComponent()
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    ''' <summary>
    ''' The setter pushes the value into the "IdEmpresa" report parameter before storing it, but the
    ''' data and chart handlers read the backing field rather than the parameter.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Resolves the company configuration service, loads that company's data set and returns the
    ''' name from its first row, so an id with no rows cannot produce a result.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As Object
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim infoEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return infoEmpresa.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' Like the other parameterless shared functions, returns a localized resource string so report
    ''' expressions can show labels in the current language; Cantidad returns the TotalEventosO
    ''' resource.
    ''' </summary>
    Public Shared Function Modulo() As String
        Return My.Resources.Idioma.Modulo
    End Function
    Public Shared Function modRero() As String
        Return My.Resources.Idioma.modRero
    End Function
    Public Shared Function Periodo() As String
        Return My.Resources.Idioma.Periodo
    End Function
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    ''' <summary>
    ''' The parameter is untyped, so the comparison with True is late-bound; True picks the
    ''' amount-range title and any other value picks the date-range title.
    ''' </summary>
    Public Shared Function CantidadCuantiaPerdidaCategoriaResumenPorRango(ByVal rangoCuantia) As String
        If rangoCuantia = True Then
            Return My.Resources.Idioma.CantidadCuantiaPerdidaCategoriaPorRangoCuantia
        Else
            Return My.Resources.Idioma.CantidadCuantiaPerdidaCategoriaPorRangoFecha
        End If
    End Function
    Public Shared Function Total() As String
        Return My.Resources.Idioma.Total
    End Function
    Public Shared Function Cantidad() As String
        Return My.Resources.Idioma.TotalEventosO
    End Function
    Public Shared Function Porcentaje() As String
        Return My.Resources.Idioma.Porcentaje
    End Function
    Public Shared Function CuantiaML() As String
        Return My.Resources.Idioma.CuantiaML
    End Function
    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categoria
    End Function

    Private _fechaDesde As DateTime
    ''' <summary>
    ''' Used by the query only when RangoCuantia is False; FechaHasta is the matching upper bound.
    ''' </summary>
    Public Property FechaDesde() As DateTime
        Get
            Return _fechaDesde
        End Get
        Set(value As DateTime)
            InicializarFechaDesde(value)
            _fechaDesde = value
        End Set
    End Property
    Protected Sub InicializarFechaDesde(ByVal FechaDesde As DateTime)
        Me.ReportParameters("FechaDesde").Value = FechaDesde
    End Sub
    Private _fechaHasta As DateTime
    Public Property FechaHasta() As DateTime
        Get
            Return _fechaHasta
        End Get
        Set(value As DateTime)
            InicializarFechaHasta(value)
            _fechaHasta = value
        End Set
    End Property
    Protected Sub InicializarFechaHasta(ByVal FechaHasta As DateTime)
        Me.ReportParameters("FechaHasta").Value = FechaHasta
    End Sub

    Private _rangoDesde As Decimal
    ''' <summary>
    ''' Used by the query only when RangoCuantia is True; RangoHasta is the matching upper bound.
    ''' </summary>
    Public Property RangoDesde() As Decimal
        Get
            Return _rangoDesde
        End Get
        Set(value As Decimal)
            InicializarRangoDesde(value)
            _rangoDesde = value
        End Set
    End Property
    Protected Sub InicializarRangoDesde(ByVal RangoDesde As Decimal)
        Me.ReportParameters("RangoDesde").Value = RangoDesde
    End Sub
    Private _rangoHasta As Decimal
    Public Property RangoHasta() As Decimal
        Get
            Return _rangoHasta
        End Get
        Set(value As Decimal)
            InicializarRangoHasta(value)
            _rangoHasta = value
        End Set
    End Property
    Protected Sub InicializarRangoHasta(ByVal RangoHasta As Decimal)
        Me.ReportParameters("RangoHasta").Value = RangoHasta
    End Sub
    Private _rangoCuantia As Boolean
    ''' <summary>
    ''' Chooses which pair of bounds LlenarDatos and the chart handlers pass to the data object, and
    ''' which titles and bound texts the shared functions return.
    ''' </summary>
    Public Property RangoCuantia() As Boolean
        Get
            Return _rangoCuantia
        End Get
        Set(value As Boolean)
            InicializarRangoCuantia(value)
            _rangoCuantia = value
        End Set
    End Property

    Protected Sub InicializarRangoCuantia(ByVal RangoCuantia As Boolean)
        Me.ReportParameters("RangoCuantia").Value = RangoCuantia
    End Sub
    Public Shared Function Desde() As String
        Return My.Resources.Idioma.Desde
    End Function

    Public Shared Function Hasta() As String
        Return My.Resources.Idioma.Hasta
    End Function

    ''' <summary>
    ''' In amount mode, formats the lower amount bound with no decimals, so 1500.6 becomes 1501 with
    ''' the culture's digit grouping; otherwise returns the start date converted implicitly to a
    ''' string.
    ''' </summary>
    Public Shared Function De(ByVal rangoCuantia, ByVal fechaDesde, ByVal rangoDesde) As String
        If (rangoCuantia = True) Then
            Return FormatNumber(rangoDesde, 0)
        End If
        Return fechaDesde
    End Function
    ''' <summary>
    ''' Mirrors De for the upper bound, choosing between rangoHasta and fechaHasta on the same flag.
    ''' </summary>
    Public Shared Function Final(ByVal rangoCuantia, ByVal fechaHasta, ByVal rangoHasta) As String
        If (rangoCuantia = True) Then
            Return FormatNumber(rangoHasta, 0)
        End If
        Return fechaHasta
    End Function

    ''' <summary>
    ''' Returns the heading for the filter column: the amount-range label in amount mode, otherwise
    ''' the time-period label.
    ''' </summary>
    Public Shared Function Rango(ByVal rangoCuantia) As String
        If (rangoCuantia = True) Then
            Return My.Resources.Idioma.RangoCuantia
        End If
        Return My.Resources.Idioma.PeriodoTiempo
    End Function

    ''' <summary>
    ''' LlenarDatos runs first because it also writes the total text boxes before the rows are
    ''' bound. The data is assigned to the processing instance passed as sender, not to the report
    ''' definition.
    ''' </summary>
    Private Sub ReporteCantCuantiaPerdidasCategoriaPorRango_Resumen_NeedDataSource(sender As Object, e As EventArgs) Handles Me.NeedDataSource

        Dim table As DataTable
        Dim consultaPorRangoCuantia As Boolean = Me.RangoCuantia
        Dim dataSet As DataSet = LlenarDatos(consultaPorRangoCuantia)
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)

        ' The new table is named "Table" so that the DataMember set below resolves to it; Merge
        ' brings in both schema and rows from the first table of the query result.
        table = New DataTable("Table")
        table.Merge(dataSet.Tables(0))
        'Set datasource
        processingReport.DataMember = "Table"
        processingReport.DataSource = table

        'Periodo de La Categoría RERO
        Dim lDaoCategoiaRiesgoRERO As New AccesoDatosImpl.RERO.DaoCategoriaRiesgoRERO
        ' Row 0 of the period data set holds the period start in column 0 and the end in column 1,
        ' shown as short dates between the localized "de" and "a" words. An empty result leaves no
        ' row 0 to read.
        Dim periodoCategoriaRiesgoRERO As DataSet = lDaoCategoiaRiesgoRERO.PeriodoRERO(Me.IdEmpresa)
        'Llenar el Periodo RERO
        Me.txtPeriodo.Value = My.Resources.Idioma.de & " " & FormatDateTime(periodoCategoriaRiesgoRERO.Tables(0).Rows(0)(0), DateFormat.ShortDate) & " " & My.Resources.Idioma.a & " " & FormatDateTime(periodoCategoriaRiesgoRERO.Tables(0).Rows(0)(1), DateFormat.ShortDate)
        ' Set Image fo logotipo


        Dim configuracionEmpresa As IConfiguracionEmpresa
        ' The logo comes from the first company row loaded by the configuration service for the
        ' same IdEmpresa.
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim infoEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(Me.IdEmpresa)

        Me.picLogo.Value = infoEmpresa.tblEmpresa(0).logo
    End Sub

    ''' <summary>
    ''' Makes two passes over the rows: the first sums event counts and amounts, the second writes
    ''' each row's share of those totals as a percentage into the porcentajeCantidad and
    ''' porcentajeCuantia columns. For example, counts 3 and 1 give 75 and 25, and amounts 200, 100
    ''' and 0 give 66.67, 33.33 and 0.
    ''' </summary>
    Private Function LlenarDatos(ByVal consulta As Boolean) As DataSet


        Dim daoCategoria As IDaoCategoriaRiesgoRERO
        daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoRERO)

        Dim dataset As DataSet
        If consulta Then
            dataset = daoCategoria.ReporteCantCuantiaPorCategoriaPorRangoCuantia_General(IdEmpresa, RangoDesde, RangoHasta)
        Else
            dataset = daoCategoria.ReporteCantCuantiaPorCategoriaPorPeriodoTiempo_General(IdEmpresa, FechaDesde, FechaHasta)
        End If

        Dim porcentajeCantidad As Double
        Dim porcentajeCuantia As Double
        Dim TotalCantidad As Integer = 0
        Dim TotalCuantia As Decimal = 0
        'calcular totales
        For Each fila As DataRow In dataset.Tables(0).Rows
            ' Row values are Object, so these additions are late-bound conversions into Integer
            ' and Decimal accumulators.
            TotalCantidad += fila("cantidadEventos")
            TotalCuantia += fila("totalCuantia")
        Next

        For Each fila As DataRow In dataset.Tables(0).Rows
            ' When the count total is zero, both percentages are forced to zero even if amounts
            ' exist. The amount share is computed only when the amount total is nonzero, so a zero
            ' total cannot cause a division by zero.
            If TotalCantidad > 0 Then
                porcentajeCantidad = Convert.ToDouble(fila("cantidadEventos")) / Convert.ToDouble(TotalCantidad) * Convert.ToDouble(100)
                If TotalCuantia <> 0 Then
                    porcentajeCuantia = Convert.ToDouble(fila("totalCuantia")) / Convert.ToDouble(TotalCuantia) * Convert.ToDouble(100)
                Else
                    porcentajeCuantia = 0
                End If
            Else
                porcentajeCantidad = 0
                porcentajeCuantia = 0
            End If
            ' Rounding goes through Decimal, and Math.Round on Decimal rounds midpoints to even,
            ' so 12.345 becomes 12.34 and 12.355 becomes 12.36.
            porcentajeCantidad = Convert.ToDouble(System.Math.Round(Convert.ToDecimal(porcentajeCantidad), 2))
            porcentajeCuantia = Convert.ToDouble(System.Math.Round(Convert.ToDecimal(porcentajeCuantia), 2))


            ' The percentages are stored as strings formatted with the current culture's decimal
            ' separator.
            fila("porcentajeCantidad") = porcentajeCantidad.ToString()
            fila("porcentajeCuantia") = porcentajeCuantia.ToString()

        Next

        ' The count total is shown as is, while the amount total is rounded to no decimals with
        ' digit grouping.
        Me.txtTotalCantidad.Value = TotalCantidad
        Me.txtTotalCuantia.Value = FormatNumber(TotalCuantia, 0)
        Return dataset
    End Function

    ''' <summary>
    ''' Plots the total amount per category. Series and axis items are cleared first so each
    ''' processing pass starts from an empty chart. The handler queries the data object itself, so
    ''' it reads raw rows without the percentages LlenarDatos adds.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(sender As Object, e As EventArgs) Handles Chart2.NeedDataSource
        Chart2.Legend.Appearance.Position.AlignedPosition = CType(512, Charting.Styles.AlignedPositions)
        Chart2.Legend.Visible = False

        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()

        Dim series0 As New ChartSeries()
        series0.Name = "Categorias"
        series0.Type = Charting.ChartSeriesType.Bar
        series0.Appearance.FillStyle.MainColor = Color.LightBlue

        series0.Appearance.FillStyle.SecondColor = Color.Blue
        series0.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Charting.Styles.AlignedPositions)
        series0.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series0.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim daoCategoria As IDaoCategoriaRiesgoRERO
        daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoRERO)

        Dim dataset As DataSet
        If RangoCuantia Then
            dataset = daoCategoria.ReporteCantCuantiaPorCategoriaPorRangoCuantia_General(IdEmpresa, RangoDesde, RangoHasta)
        Else
            dataset = daoCategoria.ReporteCantCuantiaPorCategoriaPorPeriodoTiempo_General(IdEmpresa, FechaDesde, FechaHasta)
        End If

        For Each fila As DataRow In dataset.Tables(0).Rows
            ' Adding the bar value and the axis label in the same loop keeps bar n aligned with
            ' the category id of row n.
            series0.AddItem(fila("totalCuantia"))
            Chart2.PlotArea.XAxis.AddItem(fila("idCategoriaRiesgo"))
        Next
        Dim i As Integer = 0
        Dim colorFill1 As Color()
        colorFill1 = {Color.PaleGreen, Color.LightBlue, Color.Plum, Color.Yellow, Color.MediumAquamarine, Color.Lavender, Color.Red, Color.GhostWhite, Color.SeaGreen}
        Dim colorFill2 As Color()
        colorFill2 = {Color.MediumSeaGreen, Color.DodgerBlue, Color.Orchid, Color.Gold, Color.Aquamarine, Color.LightGray, Color.Crimson, Color.CadetBlue, Color.LightSeaGreen}

        ' Both palettes hold nine colours, so the index stays at 8 or below. On the tenth item the
        ' index resets, so that item takes the first palette entry and the colours repeat in
        ' order.
        For Each serieItem As ChartSeriesItem In series0.Items
            If i > 8 Then
                i = 0
            End If
            serieItem.Appearance.FillStyle.MainColor = colorFill1(i)
            serieItem.Appearance.FillStyle.SecondColor = colorFill2(i)
            i += 1
        Next

        ' Automatic scaling is turned off so the axis shows the category ids added above instead
        ' of generated values.
        Chart2.PlotArea.XAxis.AutoScale = False

        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.None
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5.0F
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = Charting.Styles.ChartAxisVisibility.[True]
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart2.Series.Add(series0)

    End Sub

    ''' <summary>
    ''' Same construction as Chart2_NeedDataSource, but it plots cantidadEventos per category with
    ''' its own pair of nine-colour palettes.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Dim series0 As New ChartSeries()
        series0.Name = "Categorias"
        series0.Type = Charting.ChartSeriesType.Bar
        series0.Appearance.FillStyle.MainColor = Color.LightBlue

        series0.Appearance.FillStyle.SecondColor = Color.Blue
        series0.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Charting.Styles.AlignedPositions)
        series0.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series0.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim daoCategoria As IDaoCategoriaRiesgoRERO
        daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoRERO)

        Dim dataset As DataSet
        If RangoCuantia Then
            dataset = daoCategoria.ReporteCantCuantiaPorCategoriaPorRangoCuantia_General(IdEmpresa, RangoDesde, RangoHasta)
        Else
            dataset = daoCategoria.ReporteCantCuantiaPorCategoriaPorPeriodoTiempo_General(IdEmpresa, FechaDesde, FechaHasta)
        End If

        For Each fila As DataRow In dataset.Tables(0).Rows
            series0.AddItem(fila("cantidadEventos"))
            Chart1.PlotArea.XAxis.AddItem(fila("idCategoriaRiesgo"))
        Next
        Dim i As Integer = 0
        Dim colorFill1 As Color()
        colorFill1 = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki,
                      Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim colorFill2 As Color()
        colorFill2 = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red,
                      Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}

        ' The index resets after the ninth item, so the tenth bar reuses the first colour pair.
        For Each serieItem As ChartSeriesItem In series0.Items
            If i > 8 Then
                i = 0
            End If
            serieItem.Appearance.FillStyle.MainColor = colorFill1(i)
            serieItem.Appearance.FillStyle.SecondColor = colorFill2(i)
            i += 1
        Next

        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5.0F
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(series0)

    End Sub

    ''' <summary>
    ''' Builds the license footer: a fixed brand prefix, the localized license word and the
    ''' nombreEmpresa value from the first row returned by LicenciaAdquirida for the company. An
    ''' empty result leaves no row to read.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim lDatosLicencia As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dataSetLicencia As DataSet = lDatosLicencia.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®," & " " & My.Resources.Idioma.Licencia & " " & dataSetLicencia.Tables(0).Rows(0)("nombreEmpresa")

    End Function

End Class
