' Builds a Telerik summary report of loss events per organizational area, filtered either by an
' amount range or by a date range, chosen by RangoCuantia. Callers set IdEmpresa, the date bounds,
' the amount bounds and RangoCuantia. Each setter copies the value into a report parameter of the
' same name and into a private field. When Telerik asks for data, the report handler gets rows
' from LlenarDatos, which adds totals and percentages, then fills the period text and the company
' logo. Each chart runs the same query again and draws pie slices per area, and the shared
' functions return resource captions for report expressions.
Imports System.ComponentModel
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.RERO

Partial Public Class ReporteCantCuantiaPerdidasAreaPorRango_Resumen
	Inherits Telerik.Reporting.Report

	''' <summary>
	''' Telerik raises NeedDataSource only while DataSource is Nothing, so clearing it after
	''' designer setup makes the handler below the report's source of rows.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'This call is required by the Telerik Report Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call.
		Me.DataSource = Nothing
	End Sub

	Private _idEmpresa As Integer
	''' <summary>
	''' Each parameter-backed property in this class keeps two copies of its value: the field read
	''' by code here, such as LlenarDatos and the chart handlers, and the report parameter read by
	''' report expressions.
	''' </summary>
	Public Property IdEmpresa As Integer
		Get
			Return _idEmpresa
		End Get
		Set(ByVal value As Integer)
			InicializarEmpresa(value)
			_idEmpresa = value
		End Set
	End Property
	Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
		Me.ReportParameters("IdEmpresa").Value = IdEmpresa
	End Sub

	''' <summary>
	''' Gets the company dataset through the service locator and returns nombreEmpresa from the
	''' first row of tblEmpresa. An empty table makes the row index throw. The return type is not
	''' declared, so the value comes back as Object.
	''' </summary>
	Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
		' Gets EntityProvider instance
		Dim proveedor As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

		' Reads Entity
		Dim datosEmpresa As DsEmpresa = proveedor.CargarEmpresa(IdEmpresa)

		Return datosEmpresa.tblEmpresa(0).nombreEmpresa
	End Function

	''' <summary>
	''' These shared functions only return strings from the Idioma resource set, so report
	''' expressions can call them for captions.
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
	''' The parameter is untyped (Object), so the comparison with True is late-bound. True picks the
	''' amount-range title, and any other value picks the date-range title.
	''' </summary>
	Public Shared Function CantidadCuantiaPerdidaAreaResumenPorRango(ByVal rangoCuantia) As String
		If rangoCuantia = True Then
			Return My.Resources.Idioma.CantidadCuantiaPerdidaAreaPorRangoCuantia
		Else
			Return My.Resources.Idioma.CantidadCuantiaPerdidaAreaPorRangoFecha
		End If
	End Function

	Public Shared Function Total() As String
		Return My.Resources.Idioma.Total
	End Function

	''' <summary>
	''' Returns the same resource string as TotalEventosO further down.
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

	Public Shared Function AreaOrganizacional() As String
		Return My.Resources.Idioma.AreaOrganizacional
	End Function

	Private _fechaDesde As Date
	Public Property FechaDesde As Date
		Get
			Return _fechaDesde
		End Get
		Set(ByVal value As Date)
			InicializarFechaDesde(value)
			_fechaDesde = value
		End Set
	End Property
	Protected Sub InicializarFechaDesde(ByVal FechaDesde As Date)
		Me.ReportParameters("FechaDesde").Value = FechaDesde
	End Sub

	Private _fechaHasta As Date
	Public Property FechaHasta As Date
		Get
			Return _fechaHasta
		End Get
		Set(ByVal value As Date)
			InicializarFechaHasta(value)
			_fechaHasta = value
		End Set
	End Property
	Protected Sub InicializarFechaHasta(ByVal FechaHasta As Date)
		Me.ReportParameters("FechaHasta").Value = FechaHasta
	End Sub

	Private _rangoDesde As Decimal
	Public Property RangoDesde As Decimal
		Get
			Return _rangoDesde
		End Get
		Set(ByVal value As Decimal)
			InicializarRangoDesde(value)
			_rangoDesde = value
		End Set
	End Property
	Protected Sub InicializarRangoDesde(ByVal RangoDesde As Decimal)
		Me.ReportParameters("RangoDesde").Value = RangoDesde
	End Sub

	Private _rangoHasta As Decimal
	Public Property RangoHasta As Decimal
		Get
			Return _rangoHasta
		End Get
		Set(ByVal value As Decimal)
			InicializarRangoHasta(value)
			_rangoHasta = value
		End Set
	End Property
	Protected Sub InicializarRangoHasta(ByVal RangoHasta As Decimal)
		Me.ReportParameters("RangoHasta").Value = RangoHasta
	End Sub

	Private _rangoCuantia As Boolean
	Public Property RangoCuantia As Boolean
		Get
			Return _rangoCuantia
		End Get
		Set(ByVal value As Boolean)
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

	Public Shared Function TotalEventosO() As String
		Return My.Resources.Idioma.TotalEventosO
	End Function

	''' <summary>
	''' De and Final choose which bound to print. With rangoCuantia True, the amount is formatted
	''' with no decimals; for example, 1500.75 becomes "1,501" under an en-US culture. Otherwise the
	''' date is shown as CStr renders it in the current culture.
	''' </summary>
	Public Shared Function De(ByVal rangoCuantia, ByVal fechaDesde, ByVal rangoDesde) As String
		If rangoCuantia = True Then
			Return FormatNumber(rangoDesde, 0)
		Else
			Return CStr(fechaDesde)
		End If
	End Function

	Public Shared Function Final(ByVal rangoCuantia, ByVal fechaHasta, ByVal rangoHasta) As String
		If rangoCuantia = True Then
			Return FormatNumber(rangoHasta, 0)
		Else
			Return CStr(fechaHasta)
		End If
	End Function

	''' <summary>
	''' Caption for the filter row: the amount-range label or the time-period label.
	''' </summary>
	Public Shared Function Rango(ByVal rangoCuantia) As String
		If rangoCuantia = True Then
			Return My.Resources.Idioma.RangoCuantia
		Else
			Return My.Resources.Idioma.PeriodoTiempo
		End If
	End Function

	''' <summary>
	''' LlenarDatos runs first because it also writes the two total text boxes. The processed report
	''' is then bound to a copy of the first result table. Merging into a new table named "Table"
	''' and setting DataMember to that same name keeps the binding by name.
	''' </summary>
	Private Sub ReporteCantCuantiaPerdidasAreaPorRango_Resumen_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
		Dim view As DataSet = LlenarDatos(RangoCuantia)

		Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

		Dim dt As New DataTable("Table")
		dt.Merge(view.Tables(0))

		processingReport.DataMember = "Table"
		processingReport.DataSource = dt

		' The period text comes from PeriodoRERO for the company, not from FechaDesde and
		' FechaHasta. Columns 0 and 1 of the first row are read as start and end dates and shown
		' as short dates.
		Dim daoPeriodo As New DaoCategoriaRiesgoRERO
		Dim dsPeriodo = daoPeriodo.PeriodoRERO(IdEmpresa)

		Me.txtPeriodo.Value = My.Resources.Idioma.de & " " & FormatDateTime(CDate(dsPeriodo.Tables(0).Rows(0).Item(0)), DateFormat.ShortDate) & " " & My.Resources.Idioma.a & " " & FormatDateTime(CDate(dsPeriodo.Tables(0).Rows(0).Item(1)), DateFormat.ShortDate)

		Dim proveedor As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
		' Reads Entity
		Dim datosEmpresa As DsEmpresa = proveedor.CargarEmpresa(IdEmpresa)

		' The logo comes from the first company row, the same lookup NombreEmpresaActual uses.
		picLogo.Value = datosEmpresa.tblEmpresa(0).logo
	End Sub

	''' <summary>
	''' Fetches per-area rows for the selected filter, then makes two passes. The first pass sums
	''' cantidadEventos and totalCuantia. The second writes each row's share of those sums as a
	''' percentage. Example: areas with 3 and 1 events give totalEventos 4, so the event percentages
	''' are 75 and 25.
	''' </summary>
	Private Function LlenarDatos(ByVal consulta As Boolean) As DataSet
		Dim daoAreaOrg As IDaoAreaOrganizacionalRERO = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacionalRERO)
		Dim reporte As DataSet

		If consulta Then
			reporte = daoAreaOrg.ReporteCantCuantiaPorAreaOrganizacionalPorRangoCuantia_General(IdEmpresa, RangoDesde, RangoHasta)
		Else
			reporte = daoAreaOrg.ReporteCantCuantiaPorAreaOrganizacionalPorPeriodoTiempo_General(IdEmpresa, FechaDesde, FechaHasta)
		End If

		Dim dato As DataRow
		Dim totalEventos As Integer = 0
		Dim totalCuantias As Decimal = 0

		' Row values are Object and are added by late binding. Counts are converted to Integer on
		' addition, and amounts to Decimal.
		For Each dato In reporte.Tables(0).Rows
			totalEventos += dato("cantidadEventos")
			totalCuantias += dato("totalCuantia")
		Next

		Dim porcentajeCantidad As Double
		Dim porcentajeCuantia As Double

		For Each dato In reporte.Tables(0).Rows
			' The event percentage is guarded by totalEventos, and the amount percentage also by
			' totalCuantias, so empty results give 0 instead of dividing by zero. When
			' totalEventos is 0, both percentages are 0 even if totalCuantias is not. The <> 0
			' check still lets a negative amount total through.
			If totalEventos > 0 Then
				porcentajeCantidad = Convert.ToDouble(dato("cantidadEventos")) / Convert.ToDouble(totalEventos) * Convert.ToDouble(100)
				If totalCuantias <> 0 Then
					porcentajeCuantia = Convert.ToDouble(dato("totalCuantia")) / Convert.ToDouble(totalCuantias) * Convert.ToDouble(100)
				Else
					porcentajeCuantia = 0
				End If
			Else
				porcentajeCantidad = 0
				porcentajeCuantia = 0
			End If

			' Rounds through Decimal to two places, so 1/3 of the events gives 33.33.
			' Decimal.Round rounds halves to even, so 12.345 becomes 12.34 and 12.355 becomes
			' 12.36.
			porcentajeCantidad = Convert.ToDouble(Decimal.Round(Convert.ToDecimal(porcentajeCantidad), 2))
			porcentajeCuantia = Convert.ToDouble(Decimal.Round(Convert.ToDecimal(porcentajeCuantia), 2))
			' Percentages are stored as text from Double.ToString in the current culture, so the
			' decimal separator follows that culture.
			dato("porcentajeCantidad") = porcentajeCantidad.ToString()
			dato("porcentajeCuantia") = porcentajeCuantia.ToString()
		Next

		' Totals go straight to the text boxes: the count as plain digits and the amount with no
		' decimals.
		txtTotalCantidad.Value = CStr(totalEventos)
		txtTotalCuantia.Value = FormatNumber(totalCuantias, 0)

		Return reporte
	End Function

	''' <summary>
	''' Rebuilds Chart1 each time the event fires. It runs the same query as LlenarDatos and adds
	''' one pie slice per area holding cantidadEventos, with idArea as the axis label. These rows
	''' come fresh from the data layer, so they carry none of the percentages LlenarDatos computes.
	''' </summary>
	Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

		Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.BottomRight

		Chart1.Legend.Visible = False
		' Clearing series and axis items first keeps slices and labels from piling up if the event
		' fires more than once.
		Chart1.Series.Clear()
		Chart1.PlotArea.XAxis.Clear()

		Dim legendSeries As New ChartSeries()
		legendSeries.Name = "Categorias"
		legendSeries.Type = ChartSeriesType.Pie
		legendSeries.Appearance.FillStyle.MainColor = Color.LightBlue
		legendSeries.Appearance.FillStyle.SecondColor = Color.Blue

		legendSeries.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
		legendSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
		legendSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

		' Create data to chart
		Dim daoAreaOrg As IDaoAreaOrganizacionalRERO = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacionalRERO)

		Dim reporte As DataSet
		If RangoCuantia Then
			reporte = daoAreaOrg.ReporteCantCuantiaPorAreaOrganizacionalPorRangoCuantia_General(IdEmpresa, RangoDesde, RangoHasta)
		Else
			reporte = daoAreaOrg.ReporteCantCuantiaPorAreaOrganizacionalPorPeriodoTiempo_General(IdEmpresa, FechaDesde, FechaHasta)
		End If

		For Each row As DataRow In reporte.Tables(0).Rows
			legendSeries.AddItem(row("cantidadEventos"))
			Chart1.PlotArea.XAxis.AddItem(row("idArea"))
		Next

		' Show data in chart
		Dim u As Integer = 0
		' colors and shadow are parallel arrays of 9 entries, and the bound of 8 below depends
		' on that length.
		Dim colors As Color() = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
		Dim shadow As Color() = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}
		' Slices take colors in row order and wrap after the ninth. The tenth area therefore
		' reuses DarkCyan with MediumAquamarine.
		For Each item As ChartSeriesItem In legendSeries.Items

			If u > 8 Then
				u = 0
			End If
			item.Appearance.FillStyle.MainColor = colors(u)
			item.Appearance.FillStyle.SecondColor = shadow(u)
			u = u + 1

		Next

		' With autoscale and automatic label positioning off, the axis shows exactly the idArea
		' items added above, with labels placed at Y = 5.
		Chart1.PlotArea.XAxis.AutoScale = False
		Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
		Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
		Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
		Chart1.PlotArea.XAxis.AutoScale = False
		Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True

		Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

		' Finally add series in chart
		Chart1.Series.Add(legendSeries)

	End Sub

	''' <summary>
	''' Built the same way as Chart1, but each slice holds totalCuantia and uses its own palette.
	''' Its wrap at index 8 also depends on both arrays having nine entries.
	''' </summary>
	Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource

		Chart2.Legend.Appearance.Position.AlignedPosition = AlignedPositions.BottomRight

		Chart2.Legend.Visible = False
		Chart2.Series.Clear()
		Chart2.PlotArea.XAxis.Clear()

		Dim legendSeries As New ChartSeries()
		legendSeries.Name = "Categorias"
		legendSeries.Type = ChartSeriesType.Pie
		legendSeries.Appearance.FillStyle.MainColor = Color.LightBlue
		legendSeries.Appearance.FillStyle.SecondColor = Color.Blue

		legendSeries.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
		legendSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
		legendSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

		' Create data to chart
		Dim daoAreaOrg As IDaoAreaOrganizacionalRERO = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacionalRERO)

		Dim reporte As DataSet
		If RangoCuantia Then
			reporte = daoAreaOrg.ReporteCantCuantiaPorAreaOrganizacionalPorRangoCuantia_General(IdEmpresa, RangoDesde, RangoHasta)
		Else
			reporte = daoAreaOrg.ReporteCantCuantiaPorAreaOrganizacionalPorPeriodoTiempo_General(IdEmpresa, FechaDesde, FechaHasta)
		End If

		For Each row As DataRow In reporte.Tables(0).Rows
			legendSeries.AddItem(row("totalCuantia"))
			Chart2.PlotArea.XAxis.AddItem(row("idArea"))
		Next

		' Show data in chart
		Dim u As Integer = 0
		Dim colors As Color() = {Color.PaleGreen, Color.LightBlue, Color.Plum, Color.Yellow, Color.MediumAquamarine, Color.Lavender, Color.Red, Color.GhostWhite, Color.SeaGreen}
		Dim shadow As Color() = {Color.MediumSeaGreen, Color.DodgerBlue, Color.Orchid, Color.Gold, Color.Aquamarine, Color.LightGray, Color.Crimson, Color.CadetBlue, Color.LightSeaGreen}

		For Each item As ChartSeriesItem In legendSeries.Items
			If u > 8 Then
				u = 0
			End If
			item.Appearance.FillStyle.MainColor = colors(u)
			item.Appearance.FillStyle.SecondColor = shadow(u)
			u = u + 1
		Next

		Chart2.PlotArea.XAxis.AutoScale = False
		Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
		Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
		Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
		Chart2.PlotArea.XAxis.AutoScale = False
		Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
		Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

		' Finally add series in chart
		Chart2.Series.Add(legendSeries)

	End Sub

	''' <summary>
	''' Builds the license footer from a fixed product label, the localized Licencia text and
	''' nombreEmpresa. The name is read from the first row of the first table returned by
	''' LicenciaAdquirida for the company.
	''' </summary>
	Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
		' Gets EntityProvider instance
		Dim proveedorConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
		' Reads Entity
		Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

		' An empty result table makes the row index below throw.
		Dim dsLicencia As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

		' The last operand is an Object from the DataRow, so & converts it to text when joining.
		Return ("ControlRisk®, " + My.Resources.Idioma.Licencia + " ") & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
	End Function
End Class
