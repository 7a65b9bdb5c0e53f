' Builds a summary report of loss events grouped by loss type for one company, with totals,
' percentage shares and two bar charts. The report's NeedDataSource handler loads the rows through
' LlenarDatos, binds a copy of them, and fills the period text and logo. Each chart handler runs
' the same summary query again and draws one bar per row: Chart1 shows event counts and Chart2
' shows amounts, each bar labelled by loss-type id. Every query reads IdEmpresa, so that property
' must be set before the report is processed. The shared functions return localized captions from
' the resource class.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteCantidadCuantiaPerdidasPorTipoPerdida_Resumen
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Leaving DataSource as Nothing lets the reporting engine raise NeedDataSource, where the data
    ''' are actually loaded.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        Me.DataSource = Nothing
    End Sub


    ''' <summary>
    ''' Stays 0 until IdEmpresa is assigned, so a report processed without setting it queries
    ''' company 0.
    ''' </summary>
    Private _idEmpresa As Integer


    ''' <summary>
    ''' Setting the value also copies it into the report parameter of the same name, so
    ''' parameter-bound items and the code-side queries see the same company.
    ''' </summary>
    Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property


    ''' <summary>
    ''' Needs the report definition to declare a parameter named "IdEmpresa".
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Reads the company name from the first row of tblEmpresa, so it expects the company to exist.
    ''' With no As clause, the result is returned as Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicioConfiguracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioConfiguracion.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' The shared caption functions each return one resource string, so labels follow the current
    ''' UI culture.
    ''' </summary>
    Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Shared Function Modulo() As String
        Return My.Resources.Idioma.Modulo
    End Function

    Shared Function modRero() As String
        Return My.Resources.Idioma.modRero
    End Function

    Shared Function Periodo() As String
        Return My.Resources.Idioma.Periodo
    End Function

    Shared Function CantidadCuantiaPerdidaTipoPerdida() As String
        Return My.Resources.Idioma.CantidadCuantiaPerdidaTipoPerdida
    End Function

    Shared Function Total() As String
        Return My.Resources.Idioma.Total
    End Function

    ''' <summary>
    ''' Returns the TotalEventosO resource, not a resource named after the function.
    ''' </summary>
    Shared Function Cantidad() As String
        Return My.Resources.Idioma.TotalEventosO
    End Function

    Shared Function Porcentaje() As String
        Return My.Resources.Idioma.Porcentaje
    End Function

    Shared Function CuantiaML() As String
        Return My.Resources.Idioma.CuantiaML
    End Function

    Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Shared Function TipoPerdida() As String
        Return My.Resources.Idioma.TipoPerdida
    End Function

    ''' <summary>
    ''' Makes two passes over the first table: the first sums counts and amounts, and the second
    ''' writes each row's share of those sums into the porcentajeCantidad and porcentajeCuantia
    ''' columns, which the returned table must already contain. It also fills the two total text
    ''' boxes as a side effect.
    ''' </summary>
    Private Function LlenarDatos() As DataSet
        Dim dao As IDaoTipoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoPerdida)
        Dim DsTemp As DataSet = dao.ReporteCantidadCuantiaPorTipoPerdida_Resumen(IdEmpresa)
        Dim porcentajeCant As Double
        Dim porcentajeCuan As Double
        Dim totalCantidad As Integer = 0
        Dim totalCuantia As Decimal = 0.0
        ' Totals must be complete before any percentage can be computed, which is why the rows are
        ' summed in a separate loop first.
        For Each row As DataRow In DsTemp.Tables(0).Rows
            totalCantidad += row("cantidadEventos")
            totalCuantia += row("totalCuantia")
        Next
        For Each row As DataRow In DsTemp.Tables(0).Rows
            ' A zero total count forces both percentages to 0, even for a nonzero amount. With
            ' counts 3 and 1 the total is 4, giving 75 and 25.
            If (totalCantidad > 0) Then
                porcentajeCant = Convert.ToDouble(row("cantidadEventos")) / Convert.ToDouble(totalCantidad) * Convert.ToDouble(100)
                ' Guards the division for amounts that sum to 0, including positive and negative
                ' amounts that cancel out.
                If (totalCuantia <> 0) Then
                    porcentajeCuan = Convert.ToDouble(row("totalCuantia")) / Convert.ToDouble(totalCuantia) * Convert.ToDouble(100)
                Else
                    porcentajeCuan = 0
                End If
            Else
                porcentajeCant = 0
                porcentajeCuan = 0
            End If
            ' Math.Round with two digits uses banker's rounding by default, so 100/3 becomes 33.33
            ' and 12.345 becomes 12.34.
            porcentajeCant = Math.Round(porcentajeCant, 2)
            porcentajeCuan = Math.Round(porcentajeCuan, 2)
            ' The percentages are stored as text formatted with the current culture, so the
            ' decimal separator follows the thread culture.
            row("porcentajeCantidad") = porcentajeCant.ToString()
            row("porcentajeCuantia") = porcentajeCuan.ToString()
        Next

        Me.txtTotalCantidad.Value = totalCantidad
        ' Shows the amount with no decimals. For example, 2000.6 is displayed as 2,001 under an
        ' en-US culture.
        Me.txtTotalCuantia.Value = FormatNumber(totalCuantia, 0, TriState.False)
        Return DsTemp
    End Function

    Private Sub ReporteCantidadCuantiaPorTipoPerdida_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource
        Dim DsTemp As DataSet = LlenarDatos()
        ' The sender is the processing instance of the report, and binding must happen on it
        ' rather than on the definition object.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        ' Merge copies the schema and rows into a new table named "Table", matching the DataMember
        ' set just below.
        Dim table = New DataTable("Table")
        table.Merge(DsTemp.Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = table

        'txtPeriodo Rero
        Dim daoPeriodo As Com.Alvozo.AccesoDatosImpl.RERO.DaoCategoriaRiesgoRERO = New Com.Alvozo.AccesoDatosImpl.RERO.DaoCategoriaRiesgoRERO
        ' The first row of the result supplies the period: column 0 is the start date and column 1
        ' is the end date.
        Dim DsPeriodo = daoPeriodo.PeriodoRERO(Me.IdEmpresa)
        ' Produces the localized words for "from" and "to" around the two short-format dates.
        Me.txtPeriodo.Value = "" & My.Resources.Idioma.de & " " & FormatDateTime(DsPeriodo.Tables(0).Rows(0)(0), DateFormat.ShortDate) & " " & My.Resources.Idioma.a & " " & FormatDateTime(DsPeriodo.Tables(0).Rows(0)(1), DateFormat.ShortDate) & ""

        Dim servicioConf As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsConf As DsEmpresa = servicioConf.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first company row, so a company with no record would fail here.
        Me.picLogo.Value = dsConf.tblEmpresa(0).logo

    End Sub

    ''' <summary>
    ''' Rebuilds the count chart from scratch on every data request: it clears old series and axis
    ''' items, queries the summary again and adds one styled bar series.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom

        '1ro oculta la leyenda
        Me.Chart1.Legend.Visible = False
        '2do remueve las series que tenga la grafica creada para no tener series duplicadas
        Me.Chart1.Series.Clear()
        'remover items de categoria
        Me.Chart1.PlotArea.XAxis.Clear()

        'creando categorias que van a aparecer en X
        Dim CategoriaSeries As New Telerik.Reporting.Charting.ChartSeries
        CategoriaSeries.Name = "Categorias"
        CategoriaSeries.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        'cambiar colores para grafica 3d
        CategoriaSeries.Appearance.FillStyle.MainColor = Color.LightBlue
        CategoriaSeries.Appearance.FillStyle.SecondColor = Color.Blue
        'cambiar color a la categoria en X
        CategoriaSeries.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        CategoriaSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
        'colocar la categoria centrado
        CategoriaSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Center

        Dim dao As IDaoTipoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoPerdida)
        Dim ds = dao.ReporteCantidadCuantiaPorTipoPerdida_Resumen(IdEmpresa)

        'agregando categorias
        For Each row As DataRow In ds.Tables(0).Rows
            ' Bars and X-axis labels are added in the same row order, so bar i always sits over
            ' the loss-type id of row i.
            CategoriaSeries.AddItem(row("cantidadEventos"))
            Chart1.PlotArea.XAxis.AddItem(row("idTipoPerdida"))
        Next

        'colocando colores
        Dim contador As Integer = 0
        ' The two arrays are read at the same index, so each bar gets a matching main and second
        ' fill color out of nine pairs.
        Dim colorFill() As Color = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim colorSecondFill() As Color = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}
        For Each series As Telerik.Reporting.Charting.ChartSeriesItem In CategoriaSeries.Items
            ' Indexes 0 to 8 pick a color pair. When the counter reaches 9 it restarts at 0, so
            ' the tenth bar uses the first color pair again.
            If contador > 8 Then ' Si llega al ultimo vuelve a comenzar
                contador = 0
            End If
            series.Appearance.FillStyle.MainColor = colorFill(contador)
            series.Appearance.FillStyle.SecondColor = colorSecondFill(contador)
            contador += 1
        Next

        ' Axis labels are placed manually at a fixed Y offset instead of being auto-positioned.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5 'decide el punto en y en que se posicionaran las categoria
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is added only after all its items are colored, so the chart receives it fully
        ' styled.
        Me.Chart1.Series.Add(CategoriaSeries)
    End Sub

    ''' <summary>
    ''' Works like Chart1_NeedDataSource but plots totalCuantia per loss type with a different
    ''' palette.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource
        Me.Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom

        '1ro oculta la leyenda
        Me.Chart2.Legend.Visible = False
        '2do remueve las series que tenga la grafica creada para no tener series duplicadas
        Me.Chart2.Series.Clear()
        'remover items de categoria
        Me.Chart2.PlotArea.XAxis.Clear()

        'creando categorias que van a aparecer en X
        Dim CategoriaSeries As New Telerik.Reporting.Charting.ChartSeries
        CategoriaSeries.Name = "Categorias"
        CategoriaSeries.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        'cambiar colores para grafica 3d
        CategoriaSeries.Appearance.FillStyle.MainColor = Color.LightBlue
        CategoriaSeries.Appearance.FillStyle.SecondColor = Color.Blue
        'cambiar color a la categoria en X
        CategoriaSeries.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        CategoriaSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
        'colocar la categoria centrado
        CategoriaSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Center

        Dim dao As IDaoTipoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoPerdida)
        Dim ds = dao.ReporteCantidadCuantiaPorTipoPerdida_Resumen(IdEmpresa)

        'agregando categorias
        For Each row As DataRow In ds.Tables(0).Rows
            ' Amounts are plotted raw, not as the rounded percentages that LlenarDatos writes.
            CategoriaSeries.AddItem(row("totalCuantia"))
            Chart2.PlotArea.XAxis.AddItem(row("idTipoPerdida"))
        Next

        'colocando colores
        Dim contador As Integer = 0
        ' Nine color pairs are cycled by index. With eleven loss types, bars ten and eleven reuse
        ' pairs 0 and 1.
        Dim colorFill() As Color = {Color.PaleGreen, Color.LightBlue, Color.Plum, Color.Yellow, Color.MediumAquamarine, Color.Lavender, Color.Red, Color.GhostWhite, Color.SeaGreen}
        Dim colorSecondFill() As Color = {Color.MediumSeaGreen, Color.DodgerBlue, Color.Orchid, Color.Gold, Color.Aquamarine, Color.LightGray, Color.Crimson, Color.CadetBlue, Color.LightSeaGreen}
        For Each series As Telerik.Reporting.Charting.ChartSeriesItem In CategoriaSeries.Items
            If contador > 8 Then ' Si llega al ultimo vuelve a comenzar
                contador = 0
            End If
            series.Appearance.FillStyle.MainColor = colorFill(contador)
            series.Appearance.FillStyle.SecondColor = colorSecondFill(contador)
            contador += 1
        Next

        Me.Chart2.PlotArea.XAxis.AutoScale = False
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5 'decide el punto en y en que se posicionaran las categoria
        Me.Chart2.PlotArea.XAxis.AutoScale = False
        Me.Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Me.Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Me.Chart2.Series.Add(CategoriaSeries)
    End Sub

    ''' <summary>
    ''' Builds the footer license text: a fixed product prefix, the localized word for license, and
    ''' nombreEmpresa from the first row that LicenciaAdquirida returns for the company.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioRAC As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim servicioEmpresa As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds = servicioEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
