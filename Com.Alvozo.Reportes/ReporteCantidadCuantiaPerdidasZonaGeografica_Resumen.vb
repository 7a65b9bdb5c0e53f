' Builds a Telerik report that summarizes event counts and amounts per geographic zone for one
' company, identified by IdEmpresa. IdEmpresa must be set before rendering, because it is pushed
' into the report parameter and every data fetch reads it. When the report asks for data,
' LlenarDatos loads the summary rows, totals them, writes rounded percentages into each row and
' fills the total text boxes. The handler then binds a copy of the table and shows the period and
' the logo. Each chart fetches the same summary again on its own and draws one colored bar per
' row. The shared functions return localized caption strings.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl
Imports Com.Alvozo.AccesoDatosImpl.RERO
Imports Com.Alvozo.Core
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Partial Public Class ReporteCantidadCuantiaPerdidasZonaGeografica_Resumen

    ''' <summary>
    ''' Backing value for IdEmpresa, zero until the property is assigned; every fetch in the event
    ''' handlers passes this value.
    ''' </summary>
    Dim _idEmpresa As Integer
    ''' <summary>
    ''' DataSource is cleared so that Telerik raises NeedDataSource, which makes the handler below
    ''' the only place report data is supplied.
    ''' </summary>
    Sub New()

        ' This call is required by the report designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.DataSource = Nothing

    End Sub

    ''' <summary>
    ''' The setter updates the report parameter before storing the field, so the two stay in step
    ''' only when assignments go through this property.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Relies on a parameter named "IdEmpresa" being defined in the designer-built ReportParameters
    ''' collection.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Loads the company configuration through the service locator and reads row 0 of tblEmpresa
    ''' without checking, so the load must return at least one row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim uv_configuracion As IConfiguracionEmpresa = _
       CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresa As DsEmpresa
        empresa = uv_configuracion.CargarEmpresa(IdEmpresa)
        Return empresa.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' This function and the shared ones below each return one string from the Idioma resources,
    ''' resolved for the current UI culture.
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

    Public Shared Function CantidadCuantiaPerdidaZona() As String
        Return My.Resources.Idioma.CantidadCuantiaPerdidaZona
    End Function
    Public Shared Function Total() As String
        Return My.Resources.Idioma.Total
    End Function
    ''' <summary>
    ''' The caption comes from the TotalEventosO resource, not from a key named Cantidad.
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
    ''' The caption comes from the Zona resource.
    ''' </summary>
    Public Shared Function ZonaGeografica() As String
        Return My.Resources.Idioma.Zona
    End Function

    ''' <summary>
    ''' Fills the derived porcentajeCantidad and porcentajeCuantia columns and the two total boxes,
    ''' so the fetched table must already contain those columns.
    ''' </summary>
    Private Function LlenarDatos() As DataSet
        Dim dao As IDaoAreaOrganizacionalRERO = _
             CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacionalRERO), IDaoAreaOrganizacionalRERO)

        Dim ds As DataSet
        ds = dao.ReporteCantidadCuantiaPorZonaGeografica_Resumen(IdEmpresa)

        Dim porcentajeCantidad As Double
        Dim porcentajeCuantia As Double
        ' Counts are summed as Integer and amounts as Decimal, each converted late-bound from the
        ' row values.
        Dim sumaCantidad As Integer = 0
        Dim sumaCuantia As Decimal = 0

        ' The first pass only builds the totals, because no percentage can be computed until both
        ' sums are known.
        For Each reg As DataRow In ds.Tables(0).Rows
            sumaCantidad += reg.Item("cantidadEventos")
            sumaCuantia += reg.Item("totalCuantia")
        Next
        For Each reg As DataRow In ds.Tables(0).Rows

            ' Example: with two zones of 3 and 1 events, the sum is 4 and the shares are 75 and
            ' 25. The zero guard matters because a double division by zero yields NaN or Infinity,
            ' and Convert.ToDecimal would then throw.
            If sumaCantidad > 0 Then
                porcentajeCantidad = (Convert.ToDouble(reg.Item("cantidadEventos")) / Convert.ToDouble(sumaCantidad)) * Convert.ToDouble(100)
                ' The amount total is checked separately because it can be zero, or cancel out to
                ' zero, even when events exist.
                If sumaCuantia <> 0 Then
                    porcentajeCuantia = (Convert.ToDouble(reg.Item("totalCuantia")) / Convert.ToDouble(sumaCuantia)) * Convert.ToDouble(100)
                Else
                    porcentajeCuantia = 0
                End If
            Else
                porcentajeCantidad = 0
                porcentajeCuantia = 0
            End If

            ' Decimal.Round defaults to rounding half to even, so a share of 1 in 3 (33.333…)
            ' becomes 33.33.
            porcentajeCantidad = Convert.ToDouble(Decimal.Round(Convert.ToDecimal(porcentajeCantidad), 2))

            porcentajeCuantia = Convert.ToDouble(Decimal.Round(Convert.ToDecimal(porcentajeCuantia), 2))

            ' The values are stored as text made with the current culture's decimal separator.
            reg.Item("porcentajeCantidad") = porcentajeCantidad.ToString()
            reg.Item("porcentajeCuantia") = porcentajeCuantia.ToString()
        Next

        ' The amount total is shown with no decimal places and no forced leading zero, using the
        ' culture's digit grouping.
        txtTotalCantidad.Value = sumaCantidad
        txtTotalCuantia.Value = FormatNumber(sumaCuantia, 0, TriState.False)

        Return ds
    End Function




    ''' <summary>
    ''' Runs when the report needs data. The result of LlenarDatos is bound to the processing
    ''' instance passed as sender, not to the report definition.
    ''' </summary>
    Private Sub ReporteCantidadCuantiaPorZona_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        'obtenemos la informacion para el reporte
        Dim ds As DataSet
        ds = LlenarDatos()

        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        ' Merging into a new table named "Table" gives the processing report a standalone table
        ' whose name matches the DataMember set next.
        Dim table As New DataTable("Table")
        table.Merge(ds.Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = table
        Dim dao As DaoCategoriaRiesgoRERO
        'recuperar el periodo del reporte
        Dim dsPeriodo As DataSet
        dao = New DaoCategoriaRiesgoRERO
        ' The period text joins the first and second columns of the first row, formatted as short
        ' dates, with the localized "de" and "a" words. An empty result would fail on Rows(0).
        dsPeriodo = dao.PeriodoRERO(IdEmpresa)

        txtPeriodo.Value = My.Resources.Idioma.de + " " + FormatDateTime(dsPeriodo.Tables(0).Rows(0)(0), DateFormat.ShortDate) + " " + My.Resources.Idioma.a + " " + FormatDateTime(dsPeriodo.Tables(0).Rows(0)(1), DateFormat.ShortDate)


        'Carga logo
        Dim uv_config As IConfiguracionEmpresa
        Dim datosEmpresa As DsEmpresa
        uv_config = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        datosEmpresa = uv_config.CargarEmpresa(IdEmpresa)
        ' The logo is read from the first company row, the same way NombreEmpresaActual reads the
        ' name.
        picLogo.Value = datosEmpresa.tblEmpresa(0).logo
    End Sub

    ''' <summary>
    ''' Clearing the series and the axis items first means a repeated NeedDataSource rebuilds the
    ''' chart instead of adding duplicate bars.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomLeft

        Me.Chart1.Legend.Visible = False

        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        Dim serie As New Telerik.Reporting.Charting.ChartSeries()

        serie.Name = "Categorias"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopLeft
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim dao As IDaoAreaOrganizacionalRERO = _
         CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacionalRERO), IDaoAreaOrganizacionalRERO)
        ' The summary is fetched again here, so the bars show raw event counts in row order,
        ' labeled with idZona, and ignore the percentages from LlenarDatos.
        Dim origenDatos As DataSet = dao.ReporteCantidadCuantiaPorZonaGeografica_Resumen(IdEmpresa)

        For Each row As DataRow In origenDatos.Tables(0).Rows
            serie.AddItem(row("cantidadEventos"))
            Me.Chart1.PlotArea.XAxis.AddItem(row("idZona"))
        Next

        ' Index into the two nine-entry palettes. It resets after 8, so the tenth bar reuses the
        ' first color pair.
        Dim i = 0

        Dim colors1() As System.Drawing.Color = {System.Drawing.Color.DarkCyan, System.Drawing.Color.Maroon, System.Drawing.Color.Purple, System.Drawing.Color.DarkRed, System.Drawing.Color.Khaki, System.Drawing.Color.DodgerBlue, System.Drawing.Color.DarkMagenta, System.Drawing.Color.MediumVioletRed, System.Drawing.Color.SeaGreen}
        Dim colors2() As System.Drawing.Color = {System.Drawing.Color.MediumAquamarine, System.Drawing.Color.Chocolate, System.Drawing.Color.MediumPurple, System.Drawing.Color.Red, System.Drawing.Color.FloralWhite, System.Drawing.Color.DeepSkyBlue, System.Drawing.Color.Orchid, System.Drawing.Color.MediumOrchid, System.Drawing.Color.LightSeaGreen}

        For Each item As Telerik.Reporting.Charting.ChartSeriesItem In serie.Items
            If i > 8 Then
                i = 0
            End If
            item.Appearance.FillStyle.MainColor = colors1(i)
            item.Appearance.FillStyle.SecondColor = colors2(i)
            i += 1
        Next

        ' Label placement is turned off for automatic layout and fixed at Y = 5 below the axis.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        Chart1.Series.Add(serie)
    End Sub

    ''' <summary>
    ''' Same construction as Chart1, but it plots totalCuantia with labels outside the bars and uses
    ''' a different palette.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource
        Me.Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomLeft

        Me.Chart2.Legend.Visible = False

        Me.Chart2.Series.Clear()
        Me.Chart2.PlotArea.XAxis.Clear()

        Dim serie As New Telerik.Reporting.Charting.ChartSeries()

        serie.Name = "Categorias"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopLeft
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim dao As IDaoAreaOrganizacionalRERO = _
         CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacionalRERO), IDaoAreaOrganizacionalRERO)
        Dim origenDatos As DataSet = dao.ReporteCantidadCuantiaPorZonaGeografica_Resumen(IdEmpresa)

        ' Each row adds one amount bar and one idZona axis label, so bars and labels stay paired
        ' by row order.
        For Each row As DataRow In origenDatos.Tables(0).Rows
            serie.AddItem(row("totalCuantia"))
            Me.Chart2.PlotArea.XAxis.AddItem(row("idZona"))
        Next

        Dim i = 0

        Dim colors1() As System.Drawing.Color = {System.Drawing.Color.PaleGreen, System.Drawing.Color.LightBlue, System.Drawing.Color.Plum, System.Drawing.Color.Yellow, System.Drawing.Color.MediumAquamarine, System.Drawing.Color.Lavender, System.Drawing.Color.Red, System.Drawing.Color.GhostWhite, System.Drawing.Color.SeaGreen}
        Dim colors2() As System.Drawing.Color = {System.Drawing.Color.MediumSeaGreen, System.Drawing.Color.DodgerBlue, System.Drawing.Color.Orchid, System.Drawing.Color.Gold, System.Drawing.Color.Aquamarine, System.Drawing.Color.LightGray, System.Drawing.Color.Crimson, System.Drawing.Color.CadetBlue, System.Drawing.Color.LightSeaGreen}

        ' Colors cycle the same way as in Chart1: bar n takes palette index n mod 9.
        For Each item As Telerik.Reporting.Charting.ChartSeriesItem In serie.Items
            If i > 8 Then
                i = 0
            End If
            item.Appearance.FillStyle.MainColor = colors1(i)
            item.Appearance.FillStyle.SecondColor = colors2(i)
            i += 1
        Next

        Me.Chart2.PlotArea.XAxis.AutoScale = False
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Me.Chart2.PlotArea.XAxis.AutoScale = False
        Me.Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        Chart2.Series.Add(serie)
    End Sub
    ''' <summary>
    ''' Reads the licence data through DaoEmpresa and appends the nombreEmpresa of row 0 to a fixed
    ''' brand prefix and the localized Licencia word, so the query must return at least one row.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim uv_configuracion As IConfiguracionEmpresa = _
            CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DataSet
        Dim dao As ConfiguracionEmpresa.DaoEmpresa = New ConfiguracionEmpresa.DaoEmpresa()
        ds = dao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
