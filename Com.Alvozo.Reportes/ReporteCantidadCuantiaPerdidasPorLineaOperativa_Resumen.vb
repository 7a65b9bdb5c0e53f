' Builds a Telerik report that summarises loss events per operational line for one company, with a
' table of counts, amounts and percentages and two bar charts. Setting IdEmpresa copies the id
' into the report parameter, and every query below reads that property, so it must be set before
' rendering. The report's NeedDataSource handler runs LlenarDatos, which totals the rows, writes
' per-row percentages and fills the footer total boxes, then binds a copy of the table and loads
' the company logo. Each chart handler runs the same query again on its own and builds one bar per
' row. The shared functions return localized label text from the resource class.
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports System.Data.SqlClient
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.AccesoDatos

Partial Public Class ReporteCantidadCuantiaPerdidasPorLineaOperativa_Resumen
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource as Nothing makes Telerik raise NeedDataSource at processing time,
        ' which is where the data is actually loaded.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the backing field, so the parameter and the
            ' property both carry the same company id.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' No return type is declared, so this returns Object; it reads only the first row of
    ''' tblEmpresa.
    ''' </summary>
    Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim Empresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        Return (Empresa.tblEmpresa(0).nombreEmpresa)
    End Function

    Public Shared Function Pagina() As String
        Pagina = My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        NombreEmpresa = My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function Modulo() As String
        Modulo = My.Resources.Idioma.Modulo
    End Function
    Public Shared Function modRero() As String
        modRero = My.Resources.Idioma.modRero
    End Function
    Public Shared Function Periodo() As String
        Periodo = My.Resources.Idioma.Periodo
    End Function
    Public Shared Function CantidadCuantiaPerdidaLinea() As String
        CantidadCuantiaPerdidaLinea = My.Resources.Idioma.CantidadCuantiaPerdidaLinea
    End Function
    Public Shared Function Total() As String
        Total = My.Resources.Idioma.Total
    End Function
    Public Shared Function Cantidad() As String
        ' Returns the TotalEventosO resource text, not a resource named after this function.
        Cantidad = My.Resources.Idioma.TotalEventosO
    End Function
    Public Shared Function Porcentaje() As String
        Porcentaje = My.Resources.Idioma.Porcentaje
    End Function
    Public Shared Function CuantiaML() As String
        CuantiaML = My.Resources.Idioma.CuantiaML
    End Function
    Public Shared Function Id() As String
        Id = My.Resources.Idioma.Id
    End Function
    Public Shared Function LineaOperativa() As String
        LineaOperativa = My.Resources.Idioma.LineaOperativa
    End Function

    ''' <summary>
    ''' Works in two passes because each percentage needs the grand totals first. Example: counts 3
    ''' and 1 give cantidad 4, so the rows get 75 and 25; amounts 150 and 50 likewise give 75 and
    ''' 25. Besides returning the data set, this sets the footer text boxes as a side effect.
    ''' </summary>
    Private Function LlenarDatos() As DataSet
        Dim ServicioLineaOperativa As IDaoLineaOperativa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoLineaOperativa)
        Dim DsTemp As DataSet = ServicioLineaOperativa.ReporteCantidadCuantiaPorLineaOperativa_Resumen(Me.IdEmpresa)
        Dim porcentajeCantidad As Double
        Dim porcentajeCuantia As Double
        Dim cantidad As Integer = 0
        Dim cuantia As Decimal = 0
        For Each fila As DataRow In DsTemp.Tables(0).Rows()
            ' Row values are Objects, and the sums rely on late-bound conversion to Integer and
            ' Decimal.
            cantidad += fila("cantidadEventos")
            cuantia += fila("totalCuantia")
        Next
        For Each fila As DataRow In DsTemp.Tables(0).Rows()
            ' When the total count is zero, both percentages are forced to 0, even if the amounts
            ' are non-zero.
            If cantidad > 0 Then
                porcentajeCantidad = Convert.ToDouble(fila("cantidadEventos")) / Convert.ToDouble(cantidad) * 100
                ' A separate guard is needed because amounts can sum to zero while the count is
                ' positive.
                If cuantia <> 0 Then
                    porcentajeCuantia = Convert.ToDouble(fila("totalCuantia")) / Convert.ToDouble(cuantia) * 100
                Else
                    porcentajeCuantia = 0
                End If
            Else
                porcentajeCantidad = 0
                porcentajeCuantia = 0
            End If
            ' Rounding goes through Decimal.Round to two places, which rounds midpoints to even; 1
            ' of 3 events gives 33.333… and is stored as 33.33.
            porcentajeCantidad = Convert.ToDouble(Decimal.Round(Convert.ToDecimal(porcentajeCantidad), 2))
            porcentajeCuantia = Convert.ToDouble(Decimal.Round(Convert.ToDecimal(porcentajeCuantia), 2))
            ' Percentages are written back as strings from Double.ToString, so the decimal
            ' separator follows the current culture.
            fila.Item("porcentajeCantidad") = porcentajeCantidad.ToString()
            fila.Item("porcentajeCuantia") = porcentajeCuantia.ToString()
        Next
        txtTotalCantidad.Value = cantidad
        ' The total amount is shown with no decimal places, so 1234.6 becomes 1,235 with the
        ' culture's grouping.
        txtTotalCuantia.Value = FormatNumber(cuantia, 0, TriState.False)

        Return DsTemp
    End Function

    Private Sub ReporteCantidadYCuantiaPerdidaPorLinea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim DsTemp As DataSet = Me.LlenarDatos()
        ' Telerik passes the processing instance as sender, and the data must be bound to it
        ' rather than to this definition object.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dataTableTemp As New DataTable("Table")
        ' Merging copies the schema and rows into a table named "Table", so the DataMember set
        ' next matches it.
        dataTableTemp.Merge(DsTemp.Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = dataTableTemp

        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim Empresa As DsEmpresa = servicioEmpresa.CargarEmpresa(Me.IdEmpresa)
        ' The logo is taken from the first company row and loaded after binding, at every
        ' processing run.
        picLogo.Value = Empresa.tblEmpresa(0).logo

    End Sub

    ''' <summary>
    ''' Charts the event count per operational line; it queries the data access layer again instead
    ''' of reusing LlenarDatos, so the chart and the table come from separate calls.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.End
        Chart1.Legend.Visible = False


        ' Clearing the series and axis items first keeps repeated NeedDataSource calls from
        ' stacking duplicate bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Dim serieNivelRiesgo As New Telerik.Reporting.Charting.ChartSeries
        serieNivelRiesgo.Name = "Categorias"
        serieNivelRiesgo.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieNivelRiesgo.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        serieNivelRiesgo.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        serieNivelRiesgo.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        serieNivelRiesgo.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serieNivelRiesgo.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim servicioLineaOperativa As IDaoLineaOperativa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoLineaOperativa)
        Dim dsEventos As DataSet = servicioLineaOperativa.ReporteCantidadCuantiaPorLineaOperativa_Resumen(Me.IdEmpresa)
        For Each fila As DataRow In dsEventos.Tables(0).Rows()
            serieNivelRiesgo.AddItem(fila("cantidadEventos"))
            ' One axis label is added per bar, in the same row order, so each label lines up with
            ' its bar by position.
            Chart1.PlotArea.XAxis.AddItem(fila("idLineaOperativa"))
        Next

        Dim i As Integer = 0
        Dim colorsMain() As Color = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim colorsSecond() As Color = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}

        ' Both colour arrays hold nine entries, matching i <= 8. After the ninth bar i resets, so
        ' the tenth bar takes index 0 again.
        For Each sTemp As Telerik.Reporting.Charting.ChartSeriesItem In serieNivelRiesgo.Items
            If i > 8 Then
                i = 0
            End If
            sTemp.Appearance.FillStyle.MainColor = colorsMain(i)
            sTemp.Appearance.FillStyle.SecondColor = colorsSecond(i)
            i += 1
        Next


        ' With AutoScale off, the axis shows only the items added above instead of a generated
        ' numeric scale.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' The label position is set by hand (Auto off) and pushed 5 units down.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


        Chart1.Series.Add(serieNivelRiesgo)

    End Sub


    ''' <summary>
    ''' Same construction as Chart1, but each bar is the line's totalCuantia, with its own
    ''' nine-colour palette.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource

        Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.End
        Chart2.Legend.Visible = False


        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()

        Dim serieNivelRiesgo As New Telerik.Reporting.Charting.ChartSeries
        serieNivelRiesgo.Name = "Categorias"
        serieNivelRiesgo.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieNivelRiesgo.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        serieNivelRiesgo.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        serieNivelRiesgo.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        serieNivelRiesgo.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serieNivelRiesgo.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim servicioLineaOperativa As IDaoLineaOperativa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoLineaOperativa)
        Dim dsEventos As DataSet = servicioLineaOperativa.ReporteCantidadCuantiaPorLineaOperativa_Resumen(Me.IdEmpresa)
        For Each fila As DataRow In dsEventos.Tables(0).Rows()

            serieNivelRiesgo.AddItem(fila("totalCuantia"))
            Chart2.PlotArea.XAxis.AddItem(fila("idLineaOperativa"))
        Next

        Dim i As Integer = 0
        Dim colorsMain() As Color = {Color.PaleGreen, Color.LightBlue, Color.Plum, Color.Yellow, Color.MediumAquamarine, Color.Lavender, Color.Red, Color.GhostWhite, Color.SeaGreen}
        Dim colorsSecond() As Color = {Color.MediumSeaGreen, Color.DodgerBlue, Color.Orchid, Color.Gold, Color.Aquamarine, Color.LightGray, Color.Crimson, Color.CadetBlue, Color.LightSeaGreen}

        ' As in Chart1, i wraps after index 8, so a tenth line reuses the first colour pair.
        For Each sTemp As Telerik.Reporting.Charting.ChartSeriesItem In serieNivelRiesgo.Items
            If i > 8 Then
                i = 0
            End If
            sTemp.Appearance.FillStyle.MainColor = colorsMain(i)
            sTemp.Appearance.FillStyle.SecondColor = colorsSecond(i)
            i += 1
        Next


        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Labels sit lower (Y 20) and are rotated 290 degrees.
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


        Chart2.Series.Add(serieNivelRiesgo)

    End Sub

    ''' <summary>
    ''' Builds the licence footer text from the product name, the localized licence word and the
    ''' nombreEmpresa of the first row that DaoEmpresa.LicenciaAdquirida returns.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The licence data comes from a DaoEmpresa created directly here, not through the service
        ' locator.
        Dim daoEmpresa As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim ds As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
