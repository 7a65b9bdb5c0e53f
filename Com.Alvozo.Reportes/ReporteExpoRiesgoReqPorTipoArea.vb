' Supplies a Telerik report that crosses the BCP requirements linked to one area type against the
' risk categories selected in a monitoring. Each cell shows risk exposure, and each row adds a
' total, a weighting and a ranking; a chart plots the weighting of each category. Three integer
' properties copy the company, monitoring and area-type ids into report parameters and fields, and
' both NeedDataSource handlers read them at processing time, so callers must set them before the
' report is rendered. The main handler builds a pivot DataTable whose columns come from the
' category list and adds matching text boxes to the header and detail sections at computed
' positions. It then fills one row per requirement plus three summary rows and binds the table to
' the processing report. Shared functions expose localized strings, the company name and a licence
' line by id.
Imports System.Data
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports System.Drawing
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.AccesoDatos


Partial Public Class ReporteExpoRiesgoReqPorTipoArea

    ''' <summary>
    ''' Leaves DataSource as Nothing after the designer setup, so Telerik raises NeedDataSource when
    ''' the report is processed and the handler below supplies the pivot table.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Telerik Report Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        'Estandarizar Carga de Datos
        DataSource = Nothing

    End Sub

    'Estandarizar Carga de Datos
    Private _idEmpresa As Integer
    ''' <summary>
    ''' The handlers read these ids through the properties, so any id a caller never sets stays 0 in
    ''' every query.
    ''' </summary>
    Private _idMonitoreoBcp As Integer
    Private _idTipoArea As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa

        End Get
        Set(ByVal value As Integer)
            ' The setter writes the report parameter of the same name before storing the field, so
            ' both hold the same id; a parameter named IdEmpresa must exist in the report
            ' definition.
            InicializarEmpresa(value)
            _idEmpresa = value

        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa

    End Sub

    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp

        End Get
        Set(ByVal value As Integer)
            ' Same pattern for the IdMonitoreoBcp parameter; every query in both data handlers
            ' passes this id.
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value

        End Set
    End Property
    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp

    End Sub

    Public Property IdTipoArea() As Integer
        Get
            Return _idTipoArea

        End Get
        Set(ByVal value As Integer)
            ' IdTipoArea goes into every query below except the one that lists the categories.
            InicializarTipoArea(value)
            _idTipoArea = value

        End Set
    End Property
    Protected Sub InicializarTipoArea(ByVal IdTipoArea As Integer)
        Me.ReportParameters("IdTipoArea").Value = IdTipoArea

    End Sub

    ''' <summary>
    ''' Resolves the company configuration service and returns nombreEmpresa from the first row;
    ''' with no declared return type the result is an Object, and an empty company table makes
    ''' Item(0) throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim cfgEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = cfgEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa.Item(0).nombreEmpresa

    End Function

    'REPOSITORIO DE RECURSOS 
    Public Shared Function Pagina() As String
        ' Public Shared members like these can be called as user functions from report
        ' expressions; each one only returns a string from the Idioma resources.
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort

    End Function

    ''' <summary>
    ''' Returns the Categorias resource text.
    ''' </summary>
    Public Shared Function Requerimiento() As String
        Return My.Resources.Idioma.Categorias
    End Function

    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.ExpoRiesgo
    End Function

    Public Shared Function ReporteMatrizExpoRiesgoReqVsTipoArea() As String
        Return My.Resources.Idioma.ReporteMatrizExpoRiesgoReqVsTipoArea

    End Function

    ''' <summary>
    ''' With N categories, the pivot has N+5 columns: idRequerimientoBcp, descripcionRequerimiento,
    ''' one column per category at index k+2, then categoria, ponderacionCategoria and
    ''' rankingCategoria. Every index calculation below relies on this layout.
    ''' </summary>
    Private Sub ReporteExpoRiesgoReqPorTipoArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        'Declaración DT para cargar pivote por categoria
        Dim dtMatrizExpoRiesgoReq As New DataTable("Table")
        dtMatrizExpoRiesgoReq.Clear()

        'Declaración del tipo moneda
        Dim valor As String

        'Declaración de Variables para realizar iteraciones
        Dim fila, columnas1, columnas2 As Integer

        'Instancia de la clase de BCP
        Dim bcpMonitoreo As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        'Declaracion de la variable a acceder al dao tipo area monitoreo
        Dim DaoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo)

        'Declaracion de la variable a acceder al dao categoria monitoreo
        Dim daoCatMon As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

        'Declaración de la variable que consulta los requerimientos mitigantes
        Dim dsRequerimientos As DsRequerimientoBcp
        ' Each row of this set becomes one body row of the pivot.
        dsRequerimientos = bcpMonitoreo.ConsultarRequerimientosAsociadosATipoArea(Me.IdMonitoreoBcp, Me.IdTipoArea)

        'Declaración de la variable que consulta las categorías de la empresa
        Dim dsCategorias As DsCategoriaBcp = bcpMonitoreo.ConsultarCategoriasSeleccionadasEnMonitoreoActual(IdEmpresa, IdMonitoreoBcp)

        Dim report As Telerik.Reporting.Processing.Report

        Dim dtPivote As New DataTable
        ' Only the id column is Int32; all other columns hold text, which lets the loops below
        ' store an empty string when a lookup returns no rows.
        Dim Entero As Type = System.Type.GetType("System.Int32")
        Dim Cadena As Type = System.Type.GetType("System.String")

        dtPivote.Columns.Add("idRequerimientoBcp", Entero)
        dtPivote.Columns.Add("descripcionRequerimiento", Cadena)

        fila = 0
        ' The names passed here match the prefixes this handler gives the text boxes it adds to
        ' these two sections, each followed by a number.
        ItemsDinamicos.Quitar(Me.ReportHeaderSection1, "txtNombreCategoria")
        ItemsDinamicos.Quitar(Me.DetailSection1, "txtCategoria", "txtTotalCategoria", "txtPonderacionCategoria", "txtRankingCategoria")
        ' For each category this adds a column named categoria plus idCategoriaRiesgo, a bold
        ' header box and a bound detail box. DataTable column names must be unique, so a repeated
        ' idCategoriaRiesgo makes Columns.Add throw.
        For Each row As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp

            'Agrega al dt temporal cada una de las categorias.
            dtPivote.Columns.Add("categoria" & row.idCategoriaRiesgo, Cadena)

            Dim txtNombreCatRequerimiento As New Telerik.Reporting.TextBox()
            Me.ReportHeaderSection1.Items.AddRange(New ReportItemBase() {txtNombreCatRequerimiento})
            ' Slots are 2.2327 cm apart, while each box is 2.0327 cm wide, which leaves a 0.2 cm
            ' gap; slot 0 starts at 5.9076 cm and slot 1 at 8.1403 cm. Header and detail boxes
            ' share this x, so each header sits over its column.
            txtNombreCatRequerimiento.Location = New PointU(New Unit(5.407607078552246 + 2.232703685760498 * fila + 0.5, UnitType.Cm), New Unit(3.809523820877075, UnitType.Cm))
            txtNombreCatRequerimiento.Name = "txtNombreCategoria" & fila
            txtNombreCatRequerimiento.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            ' Indexing by fila reaches the same row as row, because fila counts the rows already
            ' visited.
            txtNombreCatRequerimiento.Value = dsCategorias.TblCategoriaBcp(fila).descripcionCategoria
            txtNombreCatRequerimiento.Style.Font.Bold = True

            Dim txtCategoriaRequerimiento As New Telerik.Reporting.TextBox()
            Me.DetailSection1.Items.AddRange(New ReportItemBase() {txtCategoriaRequerimiento})
            txtCategoriaRequerimiento.Location = New PointU(New Unit(5.407607078552246 + 2.232703685760498 * fila + 0.5, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
            txtCategoriaRequerimiento.Name = "txtCategoria" & fila
            txtCategoriaRequerimiento.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            ' The binding must use the same idCategoriaRiesgo as the column added above, or the
            ' expression finds no field.
            txtCategoriaRequerimiento.Value = "=Fields.categoria" & row.idCategoriaRiesgo
            txtCategoriaRequerimiento.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
            txtCategoriaRequerimiento.Style.TextAlign = HorizontalAlign.Center

            fila += 1

        Next

        ' After the loop fila equals N, so this block adds a bold Total header at slot N+1 and
        ' fila stays N+1 for the detail boxes below. With no categories the header goes to slot 1.
        If fila = dsCategorias.TblCategoriaBcp.Count Then
            fila += 1

            Dim txtNombreCatRequerimiento As New Telerik.Reporting.TextBox()
            Me.ReportHeaderSection1.Items.AddRange(New ReportItemBase() {txtNombreCatRequerimiento})
            txtNombreCatRequerimiento.Location = New PointU(New Unit(5.407607078552246 + 2.232703685760498 * fila + 0.5, UnitType.Cm), New Unit(3.809523820877075, UnitType.Cm))
            txtNombreCatRequerimiento.Name = "txtNombreCategoria" & fila
            txtNombreCatRequerimiento.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            txtNombreCatRequerimiento.Value = My.Resources.Idioma.Total
            txtNombreCatRequerimiento.Style.Font.Bold = True
        End If

        If fila = dsCategorias.TblCategoriaBcp.Count Then
            fila += 2

            Dim txtNombreCatRequerimiento As New Telerik.Reporting.TextBox()
            Me.ReportHeaderSection1.Items.AddRange(New ReportItemBase() {txtNombreCatRequerimiento})
            txtNombreCatRequerimiento.Location = New PointU(New Unit(5.407607078552246 + 2.232703685760498 * fila + 0.5, UnitType.Cm), New Unit(3.809523820877075, UnitType.Cm))
            txtNombreCatRequerimiento.Name = "txtNombreCategoria" & fila
            txtNombreCatRequerimiento.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            txtNombreCatRequerimiento.Value = My.Resources.Idioma.Total
            txtNombreCatRequerimiento.Style.Font.Bold = True
        End If

        If fila = dsCategorias.TblCategoriaBcp.Count Then
            fila += 3
            Dim txtNombreCatRequerimiento As New Telerik.Reporting.TextBox()
            Me.ReportHeaderSection1.Items.AddRange(New ReportItemBase() {txtNombreCatRequerimiento})
            txtNombreCatRequerimiento.Location = New PointU(New Unit(5.407607078552246 + 2.232703685760498 * fila + 0.5, UnitType.Cm), New Unit(3.809523820877075, UnitType.Cm))
            txtNombreCatRequerimiento.Name = "txtNombreCategoria" & fila
            txtNombreCatRequerimiento.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            txtNombreCatRequerimiento.Value = My.Resources.Idioma.Total
            txtNombreCatRequerimiento.Style.Font.Bold = True
        End If

        ' The three summary columns are added after every category column, so they always sit at
        ' Count-3, Count-2 and Count-1.
        dtPivote.Columns.Add("categoria", Cadena)
        Dim txtTotalCategoria As New Telerik.Reporting.TextBox()
        Me.DetailSection1.Items.AddRange(New ReportItemBase() {txtTotalCategoria})
        ' Summary boxes use a base of 4.4076 rather than 5.4076. With N = 3, fila is 4, so this
        ' box starts at 4.4076 + 8.9308 + 0.5 = 13.8384 cm, while the Total header starts at
        ' 14.8384 cm.
        txtTotalCategoria.Location = New PointU(New Unit(4.407607078552246 + 2.232703685760498 * fila + 0.5, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        txtTotalCategoria.Name = "txtTotalCategoria" & fila
        txtTotalCategoria.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
        txtTotalCategoria.Value = "=Fields.categoria"
        txtTotalCategoria.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        txtTotalCategoria.Style.TextAlign = HorizontalAlign.Center

        dtPivote.Columns.Add("ponderacionCategoria", Cadena)
        Dim txtPonderacionCat As New Telerik.Reporting.TextBox()
        Me.DetailSection1.Items.AddRange(New ReportItemBase() {txtPonderacionCat})
        ' Weighting and ranking take slots fila+1 and fila+2, each 2.2327 cm further right.
        txtPonderacionCat.Location = New PointU(New Unit(4.407607078552246 + 2.232703685760498 * (fila + 1) + 0.5, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        txtPonderacionCat.Name = "txtPonderacionCategoria" & fila
        txtPonderacionCat.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
        txtPonderacionCat.Value = "=Fields.ponderacionCategoria"
        txtPonderacionCat.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        txtPonderacionCat.Style.TextAlign = HorizontalAlign.Center

        dtPivote.Columns.Add("rankingCategoria", Cadena)
        Dim txtRankingCat As New Telerik.Reporting.TextBox()
        Me.DetailSection1.Items.AddRange(New ReportItemBase() {txtRankingCat})
        txtRankingCat.Location = New PointU(New Unit(4.407607078552246 + 2.232703685760498 * (fila + 2) + 0.5, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        txtRankingCat.Name = "txtRankingCategoria" & fila
        txtRankingCat.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
        txtRankingCat.Value = "=Fields.rankingCategoria"
        txtRankingCat.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        txtRankingCat.Style.TextAlign = HorizontalAlign.Center

        ' Category cells take one query each, and three more queries fill total, weighting and
        ' ranking, so R requirements and N categories cost R×(N+3) calls.
        For Each filaReq As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimientos.TblRequerimientoBcp
            Dim newRow1 As DataRow
            newRow1 = dtPivote.NewRow()
            newRow1("idRequerimientoBcp") = filaReq.idRequerimientoBcp
            newRow1("descripcionRequerimiento") = filaReq.descripcionRequerimiento

            'Variable para consultar el total de EXPO RIESGO
            Dim ExpoRiesgo As Decimal = 0

            ' Columns 2 to Count-4 are exactly the category columns. Column columnas1 maps to
            ' category row columnas1-2 only by position: the lookup uses idCategoriaBcp, while the
            ' column name uses idCategoriaRiesgo.
            For columnas1 = 2 To (dtPivote.Columns.Count - 4)
                'Consulta la expo de riesgo por requerimiento, categoría, monitoreo y tipo de área
                Dim ds As DsTipoAreaMonitoreo = _
                    bcpMonitoreo.ConsultarExpoRiesgoDeRequerimientoPorCategoria(newRow1.Item(0), dsCategorias.TblCategoriaBcp(columnas1 - 2).idCategoriaBcp, Me.IdMonitoreoBcp, Me.IdTipoArea)

                ' The reset runs for each cell, so a category with no result rows stores an empty
                ' string instead of the previous value. With several rows the last one wins,
                ' rounded to two decimals and stored as text: 3.14159 becomes 3.14.
                valor = ""
                For Each filaExpoRiesgo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In ds.TblTipoAreaMonitoreo
                    valor = Math.Round(filaExpoRiesgo.valorExpoRiesgo, 2)
                Next
                newRow1(dtPivote.Columns.Item(columnas1)) = valor
            Next

            ' On exit, a VB For loop leaves columnas1 one past its end value, which is Count-3,
            ' the categoria column. Each block writes its column and steps on, so the three Ifs
            ' fill Count-3, Count-2 and Count-1 in turn. With no categories the body never runs,
            ' but columnas1 is 2, which equals Count-3 when Count is 5.
            If (columnas1 = (dtPivote.Columns.Count - 3)) Then
                valor = ""
                ' The total comes from the DAO per requirement rather than from the cells above,
                ' and it is stored unrounded.
                ExpoRiesgo = DaoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorReqDeTipoAreaSegunCategoria(newRow1.Item(0), Me.IdMonitoreoBcp, Me.IdTipoArea)
                valor = ExpoRiesgo
                newRow1(dtPivote.Columns.Item(columnas1)) = valor
                columnas1 = columnas1 + 1
            End If

            If (columnas1 = (dtPivote.Columns.Count - 2)) Then
                valor = ""
                Dim Ponderacion As Decimal = DaoTipoAreaMonitoreo.ObtenerPonderacionExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(newRow1.Item(0), Me.IdMonitoreoBcp, Me.IdTipoArea)
                valor = Ponderacion
                newRow1(dtPivote.Columns.Item(columnas1)) = valor
                columnas1 = columnas1 + 1
            End If

            If (columnas1 = (dtPivote.Columns.Count - 1)) Then
                valor = ""
                Dim Rankig As Decimal = DaoTipoAreaMonitoreo.ObtenerRankingExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(newRow1.Item(0), Me.IdMonitoreoBcp, Me.IdTipoArea)
                valor = Rankig
                newRow1(dtPivote.Columns.Item(columnas1)) = valor
            End If

            ' NewRow does not attach the row, so it enters the table only here, once all its cells
            ' are set.
            dtPivote.Rows.Add(newRow1)

        Next

        'Generación de fila Expo Riesgo Total
        valor = ""
        ' In the three summary rows, columnas22 always equals columnas2 and fila2 equals
        ' columnas2-2, so each cell takes the category at its own column's position. The id,
        ' description and last three columns stay unset.
        Dim columnas22, fila2, idCat As Integer
        columnas22 = 2
        fila2 = 0
        'newrow
        Dim newRow2 As DataRow
        newRow2 = dtPivote.NewRow()
        ' This row holds total exposure per category, looked up by idCategoriaBcp through the
        ' area-type DAO.
        For columnas2 = 2 To (dtPivote.Columns.Count - 4)
            idCat = dsCategorias.TblCategoriaBcp.Item(fila2).idCategoriaBcp
            valor = DaoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeTipoArea(idCat, Me.IdMonitoreoBcp, Me.IdTipoArea)
            newRow2(columnas22) = valor
            columnas22 = columnas22 + 1
            fila2 = fila2 + 1
        Next

        'Generación de fila Ponderación Total
        fila2 = 0
        columnas22 = 2
        Dim newRow22 As DataRow
        newRow22 = dtPivote.NewRow()
        ' Weighting per category comes from the category-monitoring DAO, not from the area-type
        ' DAO used for the totals.
        For columnas2 = 2 To (dtPivote.Columns.Count - 4)
            idCat = dsCategorias.TblCategoriaBcp.Item(fila2).idCategoriaBcp
            valor = daoCatMon.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeTipoArea(idCat, Me.IdMonitoreoBcp, Me.IdTipoArea)
            newRow22(columnas22) = valor
            columnas22 = columnas22 + 1
            fila2 = fila2 + 1
        Next

        'Generación de fila Ranking Total
        fila2 = 0
        columnas22 = 2
        Dim newRow23 As DataRow
        newRow23 = dtPivote.NewRow()
        ' Ranking per category follows the same lookup pattern as the weighting row.
        For columnas2 = 2 To (dtPivote.Columns.Count - 4)
            idCat = dsCategorias.TblCategoriaBcp.Item(fila2).idCategoriaBcp
            valor = daoCatMon.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeTipoArea(idCat, Me.IdMonitoreoBcp, Me.IdTipoArea)
            newRow23(columnas22) = valor
            columnas22 = columnas22 + 1
            fila2 = fila2 + 1
        Next

        ' These rows are added after every requirement row, in the order total, weighting,
        ' ranking, so they come last in the bound data.
        dtPivote.Rows.Add(newRow2)
        dtPivote.Rows.Add(newRow22)
        dtPivote.Rows.Add(newRow23)

        ' sender is the processing instance, so the data is bound to it and not to the report
        ' definition.
        report = DirectCast(sender, Telerik.Reporting.Processing.Report)

        ' Merging into the empty table named Table copies the columns and rows of dtPivote under
        ' that name, which matches the DataMember set next.
        dtMatrizExpoRiesgoReq.Merge(dtPivote)
        report.DataMember = "Table"
        report.DataSource = dtMatrizExpoRiesgoReq

    End Sub

#Region "Chart"
    ''' <summary>
    ''' Builds a single series from the weighting of each category for the current monitoring and
    ''' area type, with one value and one abbreviated axis label per category and a repeating colour
    ''' per item.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.Legend.Visible = False

        Dim objSeries As New Telerik.Reporting.Charting.ChartSeries

        ' Clearing first means each run starts with no series and no axis items.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        objSeries.Name = My.Resources.Idioma.TipoArea
        objSeries.Type = CType(1, Telerik.Reporting.Charting.ChartSeriesType)

        objSeries.Appearance.FillStyle.MainColor = Color.YellowGreen
        objSeries.Appearance.FillStyle.SecondColor = Color.Green

        objSeries.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)

        objSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black

        objSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        'Cargar información dinámica
        Dim DaoCategoriaMonitoreo As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
        Dim abreviaturaNombre As String
        ' Each row adds one value and one label, so values and labels stay paired by position.
        Dim dsCategoriaMonitoreo As DsCategoriaMonitoreoBcp = DaoCategoriaMonitoreo.ConsultarFactorExpoDeCategoriasSegunReqDeTipoArea(Me.IdMonitoreoBcp, Me.IdTipoArea)
        Dim contador1, contador2 As Integer
        Dim nombre As String
        Dim palabrasNombre() As String
        For Each itemSerie As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp
            objSeries.AddItem(Convert.ToDouble(itemSerie.ponderacionExpoRiesgo))
            abreviaturaNombre = ""
            nombre = itemSerie.descripcionCategoria
            ' For each word longer than four characters among the first four split positions, the
            ' label keeps its first four characters, prefixed by a space; shorter words are
            ' dropped. For example, "Gestion de Tecnologia Informatica" gives " Gest Tecn Info".
            ' Empty entries from double spaces still use up a position, and a name made only of
            ' short words gives an empty label.
            palabrasNombre = Split(nombre, " ")
            For contador1 = 0 To palabrasNombre.Length - 1
                If palabrasNombre(contador1) <> "" Then
                    If contador1 < 4 Then
                        If palabrasNombre(contador1).Count > 4 Then
                            abreviaturaNombre = abreviaturaNombre + " " + palabrasNombre(contador1).Remove(4)
                        End If
                    End If
                End If

            Next
            Me.Chart1.PlotArea.XAxis.AddItem(abreviaturaNombre)
        Next

        contador2 = 0

        ' The two arrays are paired by index: colores sets the main fill and colores2 the second
        ' fill of the same item, replacing the series colours set above.
        Dim colores() As Color = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim colores2() As Color = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}
        For Each itemColor As ChartSeriesItem In objSeries.Items
            ' 8 is the last index of both colour arrays. When contador2 reaches 9 it resets, so the
            ' tenth bar takes colores(0) again.
            If contador2 > 8 Then
                contador2 = 0
            End If
            itemColor.Appearance.FillStyle.MainColor = colores(contador2)
            itemColor.Appearance.FillStyle.SecondColor = colores2(contador2)
            contador2 = contador2 + 1
        Next

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Labels are placed by hand: automatic placement is off, Y is fixed at 21 and the text is
        ' rotated 290 degrees.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 21
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        ' With AutoScale off, the axis keeps the labels added in the loop instead of generating
        ' its own.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is added only once its items and colours are set.
        Me.Chart1.Series.Add(objSeries)


    End Sub
#End Region

#Region "INFORMACION_DE_LA_LICENCIA"
    ''' <summary>
    ''' Returns a fixed brand prefix, the Licencia resource text and nombreEmpresa from the first
    ''' row of the first table that LicenciaAdquirida returns. The DAO is created directly, not
    ''' through the service locator, and an empty result makes Rows(0) throw.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        'Inicializamos servicio
        Dim Servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim Empresa As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        'Cargamos los datos de la lcencia
        Dim NombreEmpresa As DataSet = Empresa.LicenciaAdquirida(IdEmpresa)
        'Retornamos la licencia
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & NombreEmpresa.Tables(0).Rows(0)("nombreEmpresa")

    End Function
#End Region

End Class
