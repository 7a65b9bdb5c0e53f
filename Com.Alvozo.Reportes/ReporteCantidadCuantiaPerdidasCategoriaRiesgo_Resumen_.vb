' Builds a summary report of loss-event counts and amounts per risk category for one company, with
' two pie charts. Setting IdEmpresa copies the id into the report parameter, and the data and
' chart handlers read it back, so it must be set before the report renders. When the report asks
' for data, LlenarDatos loads the per-category rows through the data-access locator, fills in the
' percentage columns, totals and period text, and the handler binds a copy of the table and sets
' the logo. Each chart handler runs the same category query again and builds its own pie series.
' The shared functions supply localized captions and company or license text.
Imports System.Drawing
Imports System.Drawing.Printing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatosImpl.RERO
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl

Partial Public Class ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Resumen_
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' The report parameter is written before the field. If the parameter lookup throws,
            ' the stored id keeps its old value.
            InicializarEmpresa(Value)
            Me._idEmpresa = Value
        End Set
    End Property

    ''' <summary>
    ''' Needs a report parameter named IdEmpresa in the report definition, so that report
    ''' expressions can read the same id that the code-behind queries use.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Returns nombreEmpresa from the first row of the loaded company table. There is no declared
    ''' return type, so callers get an Object. The method assumes CargarEmpresa returns at least one
    ''' row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa
        Dim datosEmpresa As DsEmpresa

        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        datosEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return datosEmpresa.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' This and the following shared functions each return one string from My.Resources.Idioma. The
    ''' string is resolved at call time for the current UI culture.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function Modulo() As String
        Return My.Resources.Idioma.Modulo
    End Function
    Public Shared Function modRero() As String
        Return My.Resources.Idioma.modRero
    End Function
    Public Shared Function Periodo() As String
        Return My.Resources.Idioma.Periodo
    End Function
    Public Shared Function CantidadCuantiaPerdidaCategoria() As String
        Return My.Resources.Idioma.CantidadCuantiaPerdidaCategoria
    End Function
    Public Shared Function ClaseEstudio() As String
        Return My.Resources.Idioma.ClaseEstudio
    End Function

    Public Shared Function Total() As String
        Return My.Resources.Idioma.Total
    End Function
    ''' <summary>
    ''' The caption comes from the TotalEventosO resource, not from one named after the function.
    ''' </summary>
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
    ''' <summary>
    ''' Returns the CategoriaRiesgo resource.
    ''' </summary>
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function


    ''' <summary>
    ''' Loads the per-category rows and writes the percentage columns into them. It also fills the
    ''' total and period text boxes as side effects, then returns the same DataSet for binding.
    ''' </summary>
    Private Function LlenarDatos() As DataSet
        Dim daoCategoriasRiesgoRERO As IDaoCategoriaRiesgoRERO
        Dim daoCategoriasRiesgoReroSQL As DaoCategoriaRiesgoRERO
        Dim ds As DataSet
        Dim dsPeriodo As DataSet


        daoCategoriasRiesgoRERO = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoRERO)

        ds = daoCategoriasRiesgoRERO.ReporteCantidadCuantiaPorCategoriasRiesgo_Resumen(Me.IdEmpresa)

        Dim totalEventos As Integer = 0
        Dim totalCuantia As Decimal = 0

        ' First pass: sums counts and amounts over all rows. The second pass needs both totals
        ' before it can compute any share.
        For Each dr As DataRow In ds.Tables(0).Rows
            totalEventos += dr.Item("cantidadEventos")
            totalCuantia += dr.Item("totalCuantia")
        Next

        Dim porcentajeCantidad As Double
        Dim porcentajeCuantia As Double

        ' Second pass: each row's share of the totals. For counts 3 and 1 the total is 4, giving
        ' 75 and 25. For amounts 150.5 and 49.5 the total is 200, giving 75.25 and 24.75.
        For Each dr As DataRow In ds.Tables(0).Rows
            If totalEventos > 0 Then
                porcentajeCantidad = Convert.ToDouble(dr.Item("cantidadEventos")) / Convert.ToDouble(totalEventos) * Convert.ToDouble(100)
                ' The amount total can be zero while events exist. This guard keeps that case at 0
                ' instead of dividing by zero.
                If totalCuantia <> 0 Then
                    porcentajeCuantia = Convert.ToDouble(dr.Item("totalCuantia")) / Convert.ToDouble(totalCuantia) * Convert.ToDouble(100)
                Else
                    porcentajeCuantia = 0
                End If
            Else
                ' When there are no events, both percentages are 0 even if amounts are present.
                porcentajeCantidad = 0
                porcentajeCuantia = 0
            End If

            ' Rounds to two decimals through Decimal, which uses banker's rounding by default, so
            ' 33.3333 becomes 33.33.
            porcentajeCantidad = CDbl(Decimal.Round(CDec(porcentajeCantidad), 2))
            porcentajeCuantia = CDbl(Decimal.Round(CDec(porcentajeCuantia), 2))
            ' The percentages are stored as culture-formatted strings, so the decimal separator
            ' follows the current culture.
            dr.Item("porcentajeCantidad") = porcentajeCantidad.ToString()
            dr.Item("porcentajeCuantia") = porcentajeCuantia.ToString()
        Next

        txtTotalCantidad.Value = totalEventos
        ' The amount total is shown rounded to a whole number. TriState.False drops the leading
        ' zero for values below one.
        txtTotalCuantia.Value = FormatNumber(totalCuantia, 0, TriState.False)

        daoCategoriasRiesgoReroSQL = New DaoCategoriaRiesgoRERO()
        dsPeriodo = daoCategoriasRiesgoReroSQL.PeriodoRERO(Me.IdEmpresa)

        ' Builds "de start a end" from the first two columns of the period query's first row, each
        ' as a short date. This requires that row to exist and both values to convert to dates.
        txtPeriodo.Value = My.Resources.Idioma.de & " " & _
                           CStr(FormatDateTime(CDate(dsPeriodo.Tables(0).Rows(0).Item(0)), DateFormat.ShortDate)) & " " & _
                           My.Resources.Idioma.a & " " & _
                           CStr(FormatDateTime(CDate(dsPeriodo.Tables(0).Rows(0).Item(1)), DateFormat.ShortDate))

        Return ds
    End Function


    ''' <summary>
    ''' Binds the prepared rows and then loads the company logo from the first company row.
    ''' </summary>
    Private Sub ReporteEstadisticasControlesPorClaseEstudio_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim ds As DataSet = LlenarDatos()
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        ' Merging into a new table named "Table" gives a DataMember name that matches the
        ' DataSource exactly.
        Dim dt As New DataTable("Table")
        dt.Merge(ds.Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt
        Dim configuracionEmpresa As IConfiguracionEmpresa
        Dim datSetEmpresa As DsEmpresa

        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        datSetEmpresa = configuracionEmpresa.CargarEmpresa(Me.IdEmpresa)
        Me.picLogo.Value = datSetEmpresa.tblEmpresa(0).logo

    End Sub

    ''' <summary>
    ''' Builds a pie chart of event counts per category. It queries the DAO itself rather than
    ''' reusing LlenarDatos, so no percentages or totals are involved here.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        Me.Chart1.Legend.Visible = False

        ' Clearing the series and axis items first stops a repeated render from stacking a second
        ' set of slices and labels.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        serie.Name = "Categorias"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Pie
        serie.Appearance.FillStyle.MainColor = Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation =
        Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim daoCategoriasRiesgoRERO As IDaoCategoriaRiesgoRERO

        daoCategoriasRiesgoRERO = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoRERO)

        Dim ds As DataSet

        ds = daoCategoriasRiesgoRERO.ReporteCantidadCuantiaPorCategoriasRiesgo_Resumen(Me.IdEmpresa)
        Dim count As Integer
        For Each dr As DataRow In ds.Tables(0).Rows
            ' Adds one slice per row, in query order, labeled on the X axis by the category id.
            serie.AddItem(dr("cantidadEventos"))
            Me.Chart1.PlotArea.XAxis.AddItem(dr("idCategoriaRiesgo"))
        Next

        count = 0
        ' The two arrays are parallel main and second fill colors. The index wraps after nine, so
        ' the tenth slice reuses the first pair.
        Dim arrColor() As Color = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim arrColor2() As Color = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}

        For Each serieItem As Telerik.Reporting.Charting.ChartSeriesItem In serie.Items
            If count > 8 Then
                count = 0
            End If
            serieItem.Appearance.FillStyle.MainColor = arrColor(count)
            serieItem.Appearance.FillStyle.SecondColor = arrColor2(count)
            count = count + 1
        Next

        ' Turning off auto scale and auto positioning keeps the category labels as added,
        ' left-aligned at a fixed Y offset.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        ' The series is added only after all its items and colors are set.
        Me.Chart1.Series.Add(serie)

    End Sub

    ''' <summary>
    ''' Same construction as Chart1, but each slice is a category's loss amount, with its own pastel
    ''' palette.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource
        Me.Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        Me.Chart2.Legend.Visible = False

        Me.Chart2.Series.Clear()
        Me.Chart2.PlotArea.XAxis.Clear()

        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        serie.Name = "Categorias"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Pie
        serie.Appearance.FillStyle.MainColor = Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation =
        Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim daoCategoriasRiesgoRERO As IDaoCategoriaRiesgoRERO

        daoCategoriasRiesgoRERO = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoRERO)

        Dim ds As DataSet

        ds = daoCategoriasRiesgoRERO.ReporteCantidadCuantiaPorCategoriasRiesgo_Resumen(Me.IdEmpresa)
        Dim count As Integer
        For Each dr As DataRow In ds.Tables(0).Rows
            ' Amounts are passed as whole-number strings from FormatNumber, not as raw numbers as
            ' in Chart1.
            serie.AddItem(FormatNumber(dr("totalCuantia"), 0))
            ' The column name differs in case from Chart1's. DataRow lookup by name ignores case
            ' when the name is unambiguous.
            Me.Chart2.PlotArea.XAxis.AddItem(dr("IdCategoriaRiesgo"))
        Next

        count = 0
        Dim arrColor() As Color = {Color.PaleGreen, Color.LightBlue, Color.Plum, Color.Yellow, Color.MediumAquamarine, Color.Lavender, Color.Red, Color.GhostWhite, Color.SeaGreen}
        Dim arrColor2() As Color = {Color.MediumSeaGreen, Color.DodgerBlue, Color.Orchid, Color.Gold, Color.Aquamarine, Color.LightGray, Color.Crimson, Color.CadetBlue, Color.LightSeaGreen}
        For Each serieItem As Telerik.Reporting.Charting.ChartSeriesItem In serie.Items
            If count > 8 Then
                count = 0
            End If
            serieItem.Appearance.FillStyle.MainColor = arrColor(count)
            serieItem.Appearance.FillStyle.SecondColor = arrColor2(count)
            count = count + 1
        Next

        Me.Chart2.PlotArea.XAxis.AutoScale = False
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Me.Chart2.PlotArea.XAxis.AutoScale = False
        Me.Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        Me.Chart2.Series.Add(serie)

    End Sub
    ''' <summary>
    ''' Returns the product name, a localized license label and nombreEmpresa from the first row of
    ''' LicenciaAdquirida for the given id. It needs at least one row.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As IConfiguracionEmpresa
        Dim dsLicencia As DataSet
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsLicencia = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
