' Builds a Telerik report that summarizes, per organizational area of one company, how many loss
' events there were and their total amount, with each area's share of both. Setting IdEmpresa
' pushes the company id into the report parameter, and every data load then reads that property.
' When the report needs data, the area rows are loaded, totals and percentages are added, and the
' result is bound as a table named "Table". The period caption and the logo are filled at the same
' time. Each of the two bar charts loads the same area rows again on its own, one plotting event
' counts and the other amounts, with bar colours taken in turn from fixed palettes.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Drawing
Imports System.ComponentModel
Imports Com.Alvozo.AccesoDatosImpl.RERO
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Partial Public Class ReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen

#Region "Constructor"
    Public Sub New()

        ' Required for telerik Reporting designer support
        InitializeComponent()


        ' Ensure this property is not set to a value coming from the client.
        DataSource = Nothing
    End Sub

#Region "idEmpresa"
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the backing field, so expressions that read
            ' the "IdEmpresa" parameter and code that reads this property see the same company.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set

    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

#Region "NombreEmpresaActual"
    ''' <summary>
    ''' Has no declared return type, so it returns Object. It reads the name from the first company
    ''' row only and fails if no row comes back for the id.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim conf As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa = conf.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function
#End Region

#End Region

#End Region

#Region "Idioma"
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
    Public Shared Function CantidadCuantiaPerdidaArea() As String
        Return My.Resources.Idioma.CantidadCuantiaPerdidaArea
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
    Public Shared Function AreaOrganizacional() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function
#End Region

    ''' <summary>
    ''' Two passes over the same rows: the first sums counts and amounts, and the second writes each
    ''' row's share of those sums. Shares are percentages rounded to two decimals and stored as text
    ''' in the columns porcentajeCantidad and porcentajeCuantia. For example, counts 3 and 1 give a
    ''' total of 4, so the shares are 75 and 25, and a count of 1 out of 3 gives 33.33.
    ''' </summary>
    Private Function LlenarDatos() As DataSet
        Dim daoAO As IDaoAreaOrganizacionalRERO = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacionalRERO), IDaoAreaOrganizacionalRERO)
        Dim ds As DataSet = daoAO.ReporteCantidadCuantiaPorAreaOrganizacional_Resumen(Me.IdEmpresa)
        Dim porc As Double
        Dim porCuantia As Double
        Dim totalCantidad As Integer = 0
        Dim totalCuantia As Decimal = 0
        For Each row As DataRow In ds.Tables(0).Rows
            ' Late-bound addition: a DBNull in either column makes this fail rather than count as
            ' zero.
            totalCantidad += row("cantidadEventos")
            totalCuantia += row("totalCuantia")
        Next
        For Each row As DataRow In ds.Tables(0).Rows
            ' With no events at all, both shares are forced to 0, even when amounts exist, which
            ' avoids dividing by zero.
            If totalCantidad > 0 Then
                porc = (Convert.ToDouble(row("cantidadEventos")) / Convert.ToDouble(totalCantidad)) * Convert.ToDouble(100)
                ' Amounts can cancel out to zero, so this second guard is checked separately from
                ' the event count.
                If totalCuantia <> 0 Then
                    porCuantia = (Convert.ToDouble(row("totalCuantia")) / Convert.ToDouble(totalCuantia)) * Convert.ToDouble(100)
                Else
                    porCuantia = 0
                End If
            Else
                porc = 0
                porCuantia = 0
            End If

            ' Goes through Decimal so the rounding to two places is decimal, not binary.
            ' Decimal.Round by default sends exact midpoints to the even digit.
            porc = Convert.ToDouble(decimal.Round(Convert.ToDecimal(porc), 2))
            porCuantia = Convert.ToDouble(decimal.Round(Convert.ToDecimal(porCuantia), 2))

            ' ToString uses the current culture, so the decimal separator in these columns follows
            ' the thread culture.
            row("porcentajeCantidad") = porc.ToString
            row("porcentajeCuantia") = porCuantia.ToString
        Next
        txtTotalCantidad.Value = totalCantidad
        ' The amount total is shown with no decimal places.
        txtTotalCuantia.Value = FormatNumber(totalCuantia, 0, TriState.False)
        Return ds
    End Function
    Private Sub ReporteCantidadCuantiaPorArea_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.NeedDataSource
        Dim ds As DataSet = LlenarDatos()
        Dim processingReport As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dt As New DataTable("Table")
        ' Merging copies the first table's schema and rows, including the percentage columns just
        ' filled, into a table whose name matches the DataMember set next.
        dt.Merge(ds.Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

        Dim f As New DaoCategoriaRiesgoRERO
        Dim PeriodoRero As DataSet = f.PeriodoRERO(IdEmpresa)
        ' Expects the period query to return at least one row, with the start date in column 0 and
        ' the end date in column 1. It is rendered as "de <start> a <end>" using the localized
        ' words and short dates.
        txtPeriodo.Value = My.Resources.Idioma.de & " " & FormatDateTime(PeriodoRero.Tables(0).Rows(0)(0), DateFormat.ShortDate) & " " & _
        My.Resources.Idioma.a & " " & FormatDateTime(PeriodoRero.Tables(0).Rows(0)(1), DateFormat.ShortDate)
        'Logo
        Dim ConfEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds2 As DsEmpresa = ConfEmpresa.CargarEmpresa(Me.IdEmpresa)
        ' The logo comes from the first company row loaded for the same IdEmpresa.
        Me.picLogo.Value = ds2.tblEmpresa(0).logo
    End Sub
    ''' <summary>
    ''' Rebuilds the event-count chart from scratch each time it is asked for data. Old series and
    ''' axis items are cleared first so they don't pile up, and each area then adds one bar whose
    ''' X-axis label is its idArea.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        Me.Chart1.Legend.Visible = False


        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        Dim series As New Telerik.Reporting.Charting.ChartSeries()

        series.Name = "Categorias"
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        series.Appearance.FillStyle.MainColor = Color.LightBlue
        series.Appearance.FillStyle.SecondColor = Color.Blue
        series.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim dao As IDaoAreaOrganizacionalRERO = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacionalRERO), IDaoAreaOrganizacionalRERO)
        Dim ds As DataSet = dao.ReporteCantidadCuantiaPorAreaOrganizacional_Resumen(Me.IdEmpresa)


        'For each category
        For Each row As DataRow In ds.Tables(0).Rows
            ' Bars and axis labels are added in the same loop, so the nth bar lines up with the
            ' nth area label.
            series.AddItem(row.Item("cantidadEventos"))
            Me.Chart1.PlotArea.XAxis.AddItem(row.Item("idArea"))
        Next

        Dim i As Integer = 0
        Dim colores As Color() = New Color(8) {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, _
                Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim colores2 As Color() = New Color(8) {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, _
                Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}
        ' The palettes have nine entries (indices 0 to 8), so i wraps back to 0 after index 8. For
        ' example, with 11 areas, bars 10 and 11 reuse the first and second colour pairs.
        For Each serieItem As Telerik.Reporting.Charting.ChartSeriesItem In series.Items
            If (i > 8) Then
                i = 0
            End If
            ' MainColor and SecondColor give each bar its two fill colours, taken from the same
            ' index in the two palettes.
            serieItem.Appearance.FillStyle.MainColor = colores(i)
            serieItem.Appearance.FillStyle.SecondColor = colores2(i)
            i = i + 1
        Next

        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        ' Auto positioning is switched off so that the fixed Y offset below takes effect for the
        ' axis labels.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.Series.Add(series)
    End Sub
    ''' <summary>
    ''' Same build as the event-count chart, but it plots totalCuantia per area and uses its own
    ''' colour palettes.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart2.NeedDataSource
        Me.Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        Me.Chart2.Legend.Visible = False


        Me.Chart2.Series.Clear()
        Me.Chart2.PlotArea.XAxis.Clear()

        Dim series As New Telerik.Reporting.Charting.ChartSeries()

        series.Name = "Categorias"
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        series.Appearance.FillStyle.MainColor = Color.LightBlue
        series.Appearance.FillStyle.SecondColor = Color.Blue
        series.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim dao As IDaoAreaOrganizacionalRERO = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacionalRERO), IDaoAreaOrganizacionalRERO)
        Dim ds As DataSet = dao.ReporteCantidadCuantiaPorAreaOrganizacional_Resumen(Me.IdEmpresa)
        'For each category
        For Each row As DataRow In ds.Tables(0).Rows
            series.AddItem(row.Item("totalCuantia"))
            Me.Chart2.PlotArea.XAxis.AddItem(row.Item("idArea"))
        Next
        Dim i As Integer = 0
        Dim colores As Color() = New Color(8) {Color.PaleGreen, Color.LightBlue, Color.Plum, Color.Yellow, _
                Color.MediumAquamarine, Color.Lavender, Color.Red, Color.GhostWhite, Color.SeaGreen}
        Dim colores2 As Color() = New Color(8) {Color.MediumSeaGreen, Color.DodgerBlue, Color.Orchid, Color.Gold, _
                Color.Aquamarine, Color.LightGray, Color.Crimson, Color.CadetBlue, Color.LightSeaGreen}
        For Each serieItem As Telerik.Reporting.Charting.ChartSeriesItem In series.Items
            If (i > 8) Then
                i = 0
            End If
            serieItem.Appearance.FillStyle.MainColor = colores(i)
            serieItem.Appearance.FillStyle.SecondColor = colores2(i)
            i = i + 1
        Next

        Me.Chart2.PlotArea.XAxis.AutoScale = False
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Compared with the count chart, the labels sit lower and are rotated 290 degrees, which
        ' leaves room for slanted idArea text.
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart2.PlotArea.XAxis.AutoScale = False
        Me.Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Me.Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart2.Series.Add(series)
    End Sub

#Region "Licencia"
    ''' <summary>
    ''' Builds the licence footer text: a fixed product prefix, the localized word for licence, and
    ''' the company name from the first row of the licence query. It fails if that query returns no
    ''' rows.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim conf As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim daoEmpresa As New DaoEmpresa
        Dim ds As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
#End Region
End Class
