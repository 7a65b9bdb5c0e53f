' Builds a report for one company, BCP monitoring and area that lists each requirement against the
' categories selected in that monitoring. Each category cell holds an exposure value, followed by
' total, weighting and ranking columns, and a bar chart shows the category weightings. The three
' Id properties write both a backing field and the matching report parameter, and the data and
' chart events read the fields, so all three must be set before the report is processed.
' NeedDataSource creates the category columns at run time, adding header and detail text boxes
' whose bindings match the columns of the DataTable it builds and hands to the processing report.
' The shared functions return localized text and company data.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing

Partial Public Class ReporteExpoRiesgoReqPorArea
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Backing field read by NeedDataSource when it loads the monitoring's selected categories;
    ''' written only through IdEmpresa.
    ''' </summary>
    Private _idEmpresa As Integer

    Sub New()
        InitializeComponent()

        ' With no data source assigned, Telerik raises NeedDataSource when the report is
        ' processed, and that handler builds the table from the current Id values.
        Me.DataSource = Nothing

    End Sub


    Public Property IdEmpresa As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is set before the field, so if setting the parameter throws,
            ' the field keeps its old value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property


    ''' <summary>
    ''' Writes the id into the report parameter named IdEmpresa, which therefore must exist with
    ''' that exact name in the report definition.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Private _idMonitoreoBcp As Integer

    ''' <summary>
    ''' Same pattern as IdEmpresa: NeedDataSource and the chart query by this value, and the setter
    ''' mirrors it into the IdMonitoreoBcp parameter first.
    ''' </summary>
    Public Property IdMonitoreoBcp As Integer
        Get
            Return Me._idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
    End Property


    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub

    Private _idArea As Integer

    ''' <summary>
    ''' Area filter passed to every query in NeedDataSource and in the chart; the setter mirrors it
    ''' into the IdArea parameter first.
    ''' </summary>
    Public Property IdArea As Integer
        Get
            Return Me._idArea
        End Get
        Set(ByVal value As Integer)
            InicializarArea(value)
            _idArea = value
        End Set
    End Property


    Protected Sub InicializarArea(ByVal IdArea As Integer)
        Me.ReportParameters("IdArea").Value = IdArea
    End Sub

    ''' <summary>
    ''' Gets the company service from the business locator and returns the name in the first row. It
    ''' is declared without a return type, so it returns Object, and a company with no row makes the
    ''' indexing throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresaNegocio As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configuracionEmpresaNegocio = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim DsEmpresaActual As LogicaNegocio.DsEmpresa
        DsEmpresaActual = configuracionEmpresaNegocio.CargarEmpresa(IdEmpresa)
        Return (DsEmpresaActual.tblEmpresa(0).nombreEmpresa)
    End Function

    Public Shared Function Requerimiento() As String
        Return My.Resources.Idioma.Categorias
    End Function

    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.ExpoRiesgo
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function ReporteMatrizExpoRiesgoReqVsArea() As String
        Return My.Resources.Idioma.ReporteMatrizExpoRiesgoReqVsArea
    End Function

#Region "Consultar Datos"

    ''' <summary>
    ''' Works in three stages: it loads the requirements and selected categories, lays out one
    ''' header and one detail text box per category plus the total, weighting and ranking boxes,
    ''' then fills one row per requirement followed by three summary rows. The DataTable column
    ''' order is id, description, one column per category, then categoria, ponderacionCategoria and
    ''' rankingCategoria. With N categories that makes N + 5 columns, and the fill loops find
    ''' columns by offsets from Count.
    ''' </summary>
    Private Sub ReporteExpoRiesgoReqPorArea_NeedDataSource(sender As Object, e As System.EventArgs) Handles Me.NeedDataSource
        ' Starts empty and receives the built rows only through Merge at the end; its name matches
        ' the DataMember set on the processing report.
        Dim dtReporteBcp = New DataTable("Table")
        dtReporteBcp.Clear()
        Dim numReq As String

        Dim monitoreoBcpNegocio As LogicaNegocio.BCP.IMonitoreoBcp
        Dim areaMonitoreoBcpDao As AccesoDatos.PlanContinuidadNegocio.IDaoAreaMonitoreoBcp
        Dim categoriaBcpDao As AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo

        monitoreoBcpNegocio = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
        areaMonitoreoBcpDao = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
        categoriaBcpDao = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

        'Guarda todos los requerimientos relacionados al área
        Dim DsReqMonitoreoBcp As LogicaNegocio.DsRequerimientoBcp
        ' One detail row is built per requirement returned here, in the order returned.
        DsReqMonitoreoBcp = monitoreoBcpNegocio.ConsultarRequerimientosAsociadosAArea(IdMonitoreoBcp, IdArea)

        'Guarda las categorías del monitoreo BCP actual
        Dim DsCategoriaBcp As LogicaNegocio.DsCategoriaBcp
        ' The order of these rows fixes both the text box slots and the category column order, and
        ' later code looks rows up by position in this table.
        DsCategoriaBcp = monitoreoBcpNegocio.ConsultarCategoriasSeleccionadasEnMonitoreoActual(IdEmpresa, IdMonitoreoBcp)

        Dim areaRow As LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow

        Dim dtReporteBcpHeader = New DataTable
        Dim TInt As Type = Type.GetType("System.Int32")
        Dim TStr As Type = Type.GetType("System.String")
        ' Column 0 holds the requirement id, which is read back with fila.Item(0) for every
        ' per-requirement query.
        dtReporteBcpHeader.Columns.Add("idRequerimientoBcp", TInt)
        dtReporteBcpHeader.Columns.Add("descripcionRequerimiento", TStr)

        ' During the category loop this equals the index of the current category row; afterwards
        ' it is reused as a slot and then as a DataTable column index.
        Dim columnaLibre = 0 'Para recorrer las columnas
        ' Runs before any text box is added, using the same base names that the code below gives
        ' to the items it creates.
        ItemsDinamicos.Quitar(Me.ReportHeaderSection1, "txtNombreCategoria")
        ItemsDinamicos.Quitar(Me.DetailSection1, "txtCategoria", "txtTotalCategoria", "txtPonderacionCategoria", "txtRankingCategoria")

        'Categorías del monitoreo
        For Each categoriaRow As LogicaNegocio.DsCategoriaBcp.TblCategoriaBcpRow In DsCategoriaBcp.TblCategoriaBcp
            ' The column name uses idCategoriaRiesgo, and the detail binding below uses the same
            ' id to find it.
            dtReporteBcpHeader.Columns.Add("categoria" & categoriaRow.idCategoriaRiesgo, TStr)

            'Colocar textbox de nombre de categoria en reporte
            Dim txtNombreCategoria = New Telerik.Reporting.TextBox
            ReportHeaderSection1.Items.AddRange(New ReportItemBase() {txtNombreCategoria})
            ' Slot x position in cm is 5.4076 + 2.2327 × slot + 0.5, so slots sit 2.2327 cm apart
            ' and hold 2.0327 cm wide boxes; slot 2 starts at 5.4076 + 4.4654 + 0.5 = 10.3730 cm.
            txtNombreCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Unit(5.407607078552246 + (2.232703685760498 * columnaLibre) + 0.5, UnitType.Cm), New Unit(3.809523820877075, UnitType.Cm))
            txtNombreCategoria.Name = "txtNombreCategoria" & columnaLibre

            txtNombreCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            ' Indexing by columnaLibre reads the same row as categoriaRow, because the counter
            ' rises by one for each row of that table.
            txtNombreCategoria.Value = DsCategoriaBcp.TblCategoriaBcp(columnaLibre).descripcionCategoria
            txtNombreCategoria.Style.Font.Bold = True

            Dim txtCategoria = New Telerik.Reporting.TextBox
            DetailSection1.Items.AddRange(New ReportItemBase() {txtCategoria})
            txtCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Unit(5.407607078552246 + (2.232703685760498 * columnaLibre) + 0.5, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
            txtCategoria.Name = "txtCategoria" & columnaLibre

            txtCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            ' Binds the detail cell to the column added above for this category; for example, id 7
            ' gives "=Fields.categoria7".
            txtCategoria.Value = "=Fields.categoria" & categoriaRow.idCategoriaRiesgo
            txtCategoria.Style.BorderStyle.Default = BorderType.Solid
            txtCategoria.Style.TextAlign = HorizontalAlign.Center

            columnaLibre += 1
        Next

        'Se pone el nombre de la columna total(Para la expo de riesgo)
        If columnaLibre = DsCategoriaBcp.TblCategoriaBcp.Count Then
            ' After the loop columnaLibre equals the category count N, so this header goes one
            ' slot past the last category; with N = 3 it sits at slot 4, x = 5.4076 + 8.9308 + 0.5
            ' = 14.8384 cm.
            columnaLibre += 1
            Dim txtTotalEncabezado = New Telerik.Reporting.TextBox
            ReportHeaderSection1.Items.AddRange(New ReportItemBase() {txtTotalEncabezado})
            txtTotalEncabezado.Location = New Telerik.Reporting.Drawing.PointU(New Unit(5.407607078552246 + (2.232703685760498 * columnaLibre) + 0.5, UnitType.Cm), New Unit(3.809523820877075, UnitType.Cm))
            txtTotalEncabezado.Name = "txtNombreCategoria" & columnaLibre
            txtTotalEncabezado.Size = New Telerik.Reporting.Drawing.SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            txtTotalEncabezado.Value = My.Resources.Idioma.Total
            txtTotalEncabezado.Style.Font.Bold = True
        End If

        'Se pone el nombre de la columna ponderación categoría
        If columnaLibre = DsCategoriaBcp.TblCategoriaBcp.Count Then
            columnaLibre += 2 'Se salta una para la columna ranking
            Dim txtTotalEncabezado = New Telerik.Reporting.TextBox 'Nombre de la columna de ponderación
            ReportHeaderSection1.Items.AddRange(New ReportItemBase() {txtTotalEncabezado})
            txtTotalEncabezado.Location = New Telerik.Reporting.Drawing.PointU(New Unit(5.407607078552246 + (2.232703685760498 * columnaLibre) + 0.5, UnitType.Cm), New Unit(3.809523820877075, UnitType.Cm))
            txtTotalEncabezado.Name = "txtNombreCategoria" & columnaLibre
            txtTotalEncabezado.Size = New Telerik.Reporting.Drawing.SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            txtTotalEncabezado.Value = My.Resources.Idioma.Total
            txtTotalEncabezado.Style.Font.Bold = True
        End If

        'Se pone el nombre de la columna ranking
        If columnaLibre = DsCategoriaBcp.TblCategoriaBcp.Count Then
            columnaLibre += 3
            Dim txtTotalEncabezado = New Telerik.Reporting.TextBox
            ReportHeaderSection1.Items.AddRange(New ReportItemBase() {txtTotalEncabezado})
            txtTotalEncabezado.Location = New Telerik.Reporting.Drawing.PointU(New Unit(5.407607078552246 + (2.232703685760498 * columnaLibre) + 0.5, UnitType.Cm), New Unit(3.809523820877075, UnitType.Cm))
            txtTotalEncabezado.Name = "txtNombreCategoria" & columnaLibre
            txtTotalEncabezado.Size = New Telerik.Reporting.Drawing.SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            txtTotalEncabezado.Value = My.Resources.Idioma.Total
            txtTotalEncabezado.Style.Font.Bold = True
        End If

        ' Added after all category columns, so it ends up at index Count - 3 once the last two
        ' columns exist; the per-requirement fill depends on that position.
        dtReporteBcpHeader.Columns.Add("categoria", TStr) 'columna de la suma total por requerimiento

        'Se coloca el reporte de la sumatoria de factor expo
        Dim txtTotalReq = New Telerik.Reporting.TextBox
        DetailSection1.Items.AddRange(New ReportItemBase() {txtTotalReq})
        ' Uses a base of 4.4076 with the slot left in columnaLibre. With N = 3 (columnaLibre 4)
        ' this box starts at 4.4076 + 8.9308 + 0.5 = 13.8384 cm, and the weighting and ranking
        ' boxes follow at slots +1 and +2.
        txtTotalReq.Location = New Telerik.Reporting.Drawing.PointU(New Unit(4.407607078552246 + (2.232703685760498 * columnaLibre) + 0.5, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        txtTotalReq.Name = "txtTotalCategoria" & columnaLibre
        txtTotalReq.Size = New Telerik.Reporting.Drawing.SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
        txtTotalReq.Value = "=Fields.categoria"
        txtTotalReq.Style.BorderStyle.Default = BorderType.Solid
        txtTotalReq.Style.TextAlign = HorizontalAlign.Center

        dtReporteBcpHeader.Columns.Add("ponderacionCategoria", TStr)
        'Se coloca el reporte de la ponderación
        Dim txtPonderacionCategoria = New Telerik.Reporting.TextBox
        DetailSection1.Items.AddRange(New ReportItemBase() {txtPonderacionCategoria})
        txtPonderacionCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Unit(4.407607078552246 + (2.232703685760498 * (columnaLibre + 1)) + 0.5, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        txtPonderacionCategoria.Name = "txtPonderacionCategoria" & columnaLibre
        txtPonderacionCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
        txtPonderacionCategoria.Value = "=Fields.ponderacionCategoria"
        txtPonderacionCategoria.Style.BorderStyle.Default = BorderType.Solid
        txtPonderacionCategoria.Style.TextAlign = HorizontalAlign.Center

        dtReporteBcpHeader.Columns.Add("rankingCategoria", TStr)
        'Se coloca el reporte del ranking
        Dim txtRankingCategoria = New Telerik.Reporting.TextBox
        DetailSection1.Items.AddRange(New ReportItemBase() {txtRankingCategoria})
        txtRankingCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Unit(4.407607078552246 + (2.232703685760498 * (columnaLibre + 2)) + 0.5, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        txtRankingCategoria.Name = "txtRankingCategoria" & columnaLibre
        txtRankingCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
        txtRankingCategoria.Value = "=Fields.rankingCategoria"
        txtRankingCategoria.Style.BorderStyle.Default = BorderType.Solid
        txtRankingCategoria.Style.TextAlign = HorizontalAlign.Center

        'Agrega los requerimientos
        For Each reqRow As LogicaNegocio.DsRequerimientoBcp.TblRequerimientoBcpRow In DsReqMonitoreoBcp.TblRequerimientoBcp
            ' Each requirement row gets its id and description first; the remaining cells are
            ' filled by column index.
            Dim fila As DataRow = dtReporteBcpHeader.NewRow
            Dim pond As Decimal
            fila.Item("idRequerimientoBcp") = reqRow.idRequerimientoBcp
            fila.Item("descripcionRequerimiento") = reqRow.descripcionRequerimiento
            pond = 0
            'Agrega expo riesgo por área
            For columnaLibre = 2 To (dtReporteBcpHeader.Columns.Count - 4)
                Dim DsAreaMonitoreoBcp As LogicaNegocio.DsAreaMonitoreoBcp
                ' Queries by the idCategoriaBcp of the category at the same position as the
                ' column, not by the idCategoriaRiesgo used in the column name.
                DsAreaMonitoreoBcp = monitoreoBcpNegocio.ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorArea(CType(fila.Item(0), Integer), DsCategoriaBcp.TblCategoriaBcp(columnaLibre - 2).idCategoriaBcp, IdMonitoreoBcp, IdArea)
                numReq = ""
                For Each areaRow In DsAreaMonitoreoBcp.TblAreaMonitoreoBcp
                    ' Rounded to two decimals and stored as text; for example, 3.456 becomes 3.46.
                    ' If several rows come back, only the last one's value remains, and with none
                    ' the cell gets the value reset just above.
                    numReq = Math.Round(areaRow.valorExpoRiesgo, 2)
                Next
                fila.Item(dtReporteBcpHeader.Columns(columnaLibre)) = numReq
            Next
            'Agrega los totales por categoría
            If columnaLibre = (dtReporteBcpHeader.Columns.Count - 3) Then
                ' On exit from the loop, VB leaves columnaLibre one past its upper bound, N + 2 =
                ' Count - 3, so this block runs for every requirement and fills the categoria
                ' column.
                Dim total As Decimal
                numReq = ""
                ' The Decimal result passes through the String variable numReq, matching the
                ' String type of the column.
                total = areaMonitoreoBcpDao.ObtenerTotalExpoRiesgoPorReqDeAreaSegunCategoria(fila.Item(0), IdMonitoreoBcp, IdArea)
                numReq = total
                fila.Item(dtReporteBcpHeader.Columns(columnaLibre)) = numReq
                columnaLibre += 1
            End If
            ' After the increment above, columnaLibre is Count - 2, so the weighting column is
            ' filled here and the ranking column next; the three blocks chain through the same
            ' counter.
            If columnaLibre = (dtReporteBcpHeader.Columns.Count - 2) Then
                Dim total As Decimal
                numReq = ""
                total = areaMonitoreoBcpDao.ObtenerPonderacionExpoRiesgoDeReqAsociadoAreaSegunCategorias(fila.Item(0), IdMonitoreoBcp, IdArea)
                numReq = total
                fila.Item(dtReporteBcpHeader.Columns(columnaLibre)) = numReq
                columnaLibre += 1
            End If
            ' The counter is not advanced after the last column because the next requirement's
            ' loop restarts it at 2.
            If columnaLibre = (dtReporteBcpHeader.Columns.Count - 1) Then
                Dim ranking As Decimal
                numReq = ""
                ranking = areaMonitoreoBcpDao.ObtenerRankingExpoRiesgoDeReqAsociadoAreaSegunCategorias(fila.Item(0), IdMonitoreoBcp, IdArea)
                numReq = ranking
                fila.Item(dtReporteBcpHeader.Columns(columnaLibre)) = numReq
            End If
            ' The row is added only after all of its N + 5 cells have been assigned.
            dtReporteBcpHeader.Rows.Add(fila)
        Next

        'Agrega total por categorías
        numReq = ""
        ' identificador walks the DataTable columns from 2 while numCategoria walks the category
        ' rows from 0, keeping them two apart, as in the requirement loop; columnaLibre here only
        ' counts iterations.
        Dim identificador As Integer = 2
        Dim numCategoria As Integer = 0
        ' Summary rows set only the category columns, so their id, description and last three
        ' cells stay DBNull.
        Dim filaTotales As DataRow = dtReporteBcpHeader.NewRow
        Dim idCategoria As Integer
        For columnaLibre = 2 To (dtReporteBcpHeader.Columns.Count - 4)
            idCategoria = DsCategoriaBcp.TblCategoriaBcp(numCategoria).idCategoriaBcp
            numReq = areaMonitoreoBcpDao.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeArea(idCategoria, IdMonitoreoBcp, IdArea)
            filaTotales.Item(identificador) = numReq
            identificador += 1
            numCategoria += 1
        Next

        'Agrega ponderación expo riesgo por requerimiento y categoria asociada al requerimiento
        numCategoria = 0
        identificador = 2
        Dim filaPonderacion As DataRow = dtReporteBcpHeader.NewRow
        ' Same column walk as the totals row, but the values come from the category DAO's
        ' weighting for each category.
        For columnaLibre = 2 To (dtReporteBcpHeader.Columns.Count - 4)
            idCategoria = DsCategoriaBcp.TblCategoriaBcp(numCategoria).idCategoriaBcp
            numReq = categoriaBcpDao.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeArea(idCategoria, IdMonitoreoBcp, IdArea)
            filaPonderacion.Item(identificador) = numReq
            identificador += 1
            numCategoria += 1
        Next

        'Agrega ranking
        numCategoria = 0
        identificador = 2
        Dim filaRanking As DataRow = dtReporteBcpHeader.NewRow
        ' Third summary row: the ranking of each category, filled with the same column walk.
        For columnaLibre = 2 To (dtReporteBcpHeader.Columns.Count - 4)
            idCategoria = DsCategoriaBcp.TblCategoriaBcp(numCategoria).idCategoriaBcp
            numReq = categoriaBcpDao.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeArea(idCategoria, IdMonitoreoBcp, IdArea)
            filaRanking.Item(identificador) = numReq
            identificador += 1
            numCategoria += 1
        Next

        'Se agregan las filas al data source
        dtReporteBcpHeader.Rows.Add(filaTotales)
        ' Appended after all requirement rows, in the order totals, weighting, ranking, so they
        ' print last.
        dtReporteBcpHeader.Rows.Add(filaPonderacion)
        dtReporteBcpHeader.Rows.Add(filaRanking)

        'Se mezclan las datas table del header y el detail para generar el detalle del reporte
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        ' dtReporteBcp has no columns of its own, so Merge adds the built table's columns and
        ' copies its rows.
        dtReporteBcp.Merge(dtReporteBcpHeader)
        ' The data source is assigned to the processing report received as sender, which is the
        ' instance being rendered; the definition's DataSource remains Nothing.
        processingReport.DataMember = "Table"
        processingReport.DataSource = dtReporteBcp
    End Sub

#End Region

#Region "Eventos pintar"

    ''' <summary>
    ''' Rebuilds the chart on each data request: one bar per category of this monitoring and area,
    ''' valued by the category's weighted exposure and labelled with an abbreviated description.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right

        Chart1.Legend.Visible = False

        Dim colores0, colores1 As Color()

        Dim auxMonitoreoSerie = New Telerik.Reporting.Charting.ChartSeries()
        ' Series and X axis items are cleared first so that a repeated data request does not add a
        ' second set of bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        auxMonitoreoSerie.Name = My.Resources.Idioma.TipoArea
        auxMonitoreoSerie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        auxMonitoreoSerie.Appearance.FillStyle.MainColor = Color.YellowGreen
        auxMonitoreoSerie.Appearance.FillStyle.SecondColor = Color.Green

        auxMonitoreoSerie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        auxMonitoreoSerie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        auxMonitoreoSerie.Appearance.LabelAppearance.LabelLocation = 0

        Dim nombreCategoria As String
        Dim categoriaMonBcpDao As AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo
        categoriaMonBcpDao = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
        Dim palabraCorta As String

        'Guarda las categorías del monitoreo actual
        Dim DsCategoriaBcp As LogicaNegocio.DsCategoriaMonitoreoBcp
        DsCategoriaBcp = categoriaMonBcpDao.ConsultarFactorExpoDeCategoriasSegunReqDeArea(IdMonitoreoBcp, IdArea)

        For Each categoriaRow As LogicaNegocio.DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In DsCategoriaBcp.TblCategoriaMonitoreoBcp
            ' The bar value and the axis label are added in the same iteration, so series item i
            ' lines up with axis label i.
            auxMonitoreoSerie.AddItem(Convert.ToDouble(categoriaRow.ponderacionExpoRiesgo))

            nombreCategoria = ""
            Dim descripcion As String = categoriaRow.descripcionCategoria
            ' Among the first four words, each word longer than four characters is cut to its
            ' first four, and shorter words are dropped. For example, "Recursos humanos de apoyo"
            ' gives " Recu huma apoy", with a leading space from the concatenation.
            Dim palabras As String() = Split(descripcion, " ")
            For i As Integer = 0 To palabras.Length - 1
                ' Empty entries left by repeated spaces fail the first test, but they still count
                ' toward the four-word limit; Count counts the word's characters.
                If palabras(i) <> "" AndAlso i < 4 AndAlso palabras(i).Count > 4 Then
                    palabraCorta = palabras(i).Remove(4)
                    nombreCategoria = nombreCategoria & " " & palabraCorta
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(nombreCategoria)
        Next

        Dim idx = 0
        ' Two parallel nine-colour arrays: colores0 gives each bar's main colour and colores1 its
        ' second colour at the same index.
        colores0 = New Color() {Color.DarkCyan,
                                Color.Maroon,
                                Color.Purple,
                                Color.DarkRed,
                                Color.Khaki,
                                Color.DodgerBlue,
                                Color.DarkMagenta,
                                Color.MediumVioletRed,
                                Color.SeaGreen}

        colores1 = New Color() {Color.MediumAquamarine,
                                Color.Chocolate,
                                Color.MediumPurple,
                                Color.Red,
                                Color.FloralWhite,
                                Color.DeepSkyBlue,
                                Color.Orchid,
                                Color.MediumOrchid,
                                Color.LightSeaGreen}

        For Each cItem As Telerik.Reporting.Charting.ChartSeriesItem In auxMonitoreoSerie.Items
            ' idx resets after 8, so the tenth bar reuses the first pair; both arrays must keep
            ' nine entries for this bound to hold.
            If idx > 8 Then
                idx = 0
            End If
            cItem.Appearance.FillStyle.MainColor = colores0(idx)
            cItem.Appearance.FillStyle.SecondColor = colores1(idx)
            idx += 1
        Next

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        ' Automatic label placement is turned off so the fixed Y offset of 21 and the 290 degree
        ' rotation are applied.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 21.0F
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0F
        ' With AutoScale off, the axis uses the label items added in the loop.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' The series is added last, after every item's colours have been set.
        Chart1.Series.Add(auxMonitoreoSerie)
    End Sub

#End Region

    ''' <summary>
    ''' Builds a licence line from a fixed product prefix, the localized Licencia text and the
    ''' company name in the first row of the first table returned by LicenciaAdquirida; an empty
    ''' result makes the indexing throw.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresaNegocio As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configuracionEmpresaNegocio = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim daoEmpresa As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim dsEmpresactual As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsEmpresactual.Tables(0).Rows(0)("nombreEmpresa")

    End Function

End Class
