Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting.Styles
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio.BCP

''' <summary>
''' A Telerik report whose definition keeps DataSource as Nothing. The report's NeedDataSource
''' handler rebuilds the matrix and Chart1's own handler fills the footer chart. Both handlers read
''' the Id fields, so those properties should be set before the report is processed. Any Id that is
''' never set stays at 0.
''' </summary>
Public Class ReporteExpoRiesgoReqPorActividad
    Inherits Telerik.Reporting.Report


    ''' <summary>
    ''' InitializeComponent has to run first. It creates the sections that NeedDataSource adds text
    ''' boxes to, and the three report parameters that the Id setters look up by name.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the report designer.
        InitializeComponent()

        ' Set the DataSource to null as the datasource is created in NeedDataSource handler of the report.
        Me.DataSource = Nothing
    End Sub


#Region "Parámetros"
    ''' <summary>
    ''' Read by NeedDataSource for the category query but not by the chart handler. It stays 0 when
    ''' the property is never set.
    ''' </summary>
    Dim _idEmpresa As Integer
    ''' <summary>
    ''' Each Id setter writes the report parameter as well as the field. Expressions such as
    ''' Parameters.IdEmpresa read the parameter while NeedDataSource reads the field, so callers
    ''' must go through the properties.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so if the name lookup fails the field
            ' keeps its previous value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' The key must match the name given to reportParameter1 in InitializeComponent, or this lookup
    ''' finds no parameter.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Passed to every query in both NeedDataSource handlers: the requirement and category lists,
    ''' each cell value, and every total, weighting and ranking lookup.
    ''' </summary>
    Dim _idMonitoreoBcp As Integer
    ''' <summary>
    ''' Follows the same parameter-then-field pattern as IdEmpresa.
    ''' </summary>
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
    End Property

    ''' <summary>
    ''' The key must match the name given to reportParameter2 in InitializeComponent.
    ''' </summary>
    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub

    ''' <summary>
    ''' Used by every query except the category list, which depends only on company and monitoring.
    ''' The set of columns therefore does not change with the activity, while the values do.
    ''' </summary>
    Dim _idActividadCritica As Integer
    Public Property IdActividadCritica() As Integer
        Get
            Return _idActividadCritica
        End Get
        Set(ByVal value As Integer)
            InicializarActividad(value)
            _idActividadCritica = value
        End Set
    End Property

    ''' <summary>
    ''' The key must match the name given to reportParameter3 in InitializeComponent.
    ''' </summary>
    Protected Sub InicializarActividad(ByVal IdActividadCritica As Integer)
        Me.ReportParameters("IdActividadCritica").Value = IdActividadCritica
    End Sub

    ''' <summary>
    ''' Called from a header expression. It fails when the company has no row in tblEmpresa, and it
    ''' returns Object because no As clause is given.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' The service is resolved again on every call. TextBox3 passes Parameters.IdEmpresa, so
        ' this function sees the parameter value, not the field.
        Dim config As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = config.CargarEmpresa(IdEmpresa)
        ' Only the first row is read and any further rows are ignored.
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' The layout's expressions call these Shared functions by name, so renaming one means updating
    ''' the matching "=Name()" value.
    ''' </summary>
    Public Shared Function Pagina() As String
        ' Used by the footer expression "=Pagina() + PageNumber", which puts the resource text
        ' directly before the page number. Any separating space has to come from the resource
        ' itself.
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    ''' Returns the Categorias resource. It is used by the caption under the chart.
    ''' </summary>
    Public Shared Function Requerimiento() As String
        Return My.Resources.Idioma.Categorias
    End Function

    ''' <summary>
    ''' Feeds TextBox4, which is rotated 270 degrees and sits just left of the chart as its vertical
    ''' caption.
    ''' </summary>
    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.ExpoRiesgo
    End Function

    ''' <summary>
    ''' Feeds the centred title box txtTitulo in the report header.
    ''' </summary>
    Public Shared Function ReporteMatrizExpoRiesgoReqVsActividad() As String
        Return My.Resources.Idioma.ReporteMatrizExpoRiesgoReqVsActividad
    End Function
#End Region

    ''' <summary>
    ''' Builds the matrix table. Its columns are requirement id, description, one per category, then
    ''' total, weighting and ranking. Its rows are one per requirement, followed by total, weighting
    ''' and ranking rows per category. Text boxes for the category columns are added to the header
    ''' and detail sections at run time.
    ''' </summary>
    Private Sub ReporteExpoRiesgoReqPorActividad_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        ' Only this table reaches the report. dtDecision is built on its own and merged into this
        ' one at the very end.
        Dim dtMatrizExpoRiesgo As New DataTable("Table")
        dtMatrizExpoRiesgo.Clear()
        ' The business service supplies the requirement and category lists and each per-cell
        ' exposure value. The two DAOs below supply totals, weightings and rankings.
        Dim monitoreo As BCP.IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        Dim daoActividad As AccesoDatos.PlanContinuidadNegocio.IDaoActividadMonitoreo = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim daoCategoriaMonitoreo As AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

        ' Each row of this set becomes one detail row, in the order returned.
        Dim dsRequerimientosBcp As DsRequerimientoBcp = monitoreo.ConsultarRequerimientosAsociadosAActividad(Me.IdMonitoreoBcp, Me.IdActividadCritica)
        ' These categories decide how many dynamic columns and text boxes exist. With none, only
        ' id, description and the three summary columns are created.
        Dim dsCategoriaBcp As DsCategoriaBcp = monitoreo.ConsultarCategoriasSeleccionadasEnMonitoreoActual(Me.IdEmpresa, Me.IdMonitoreoBcp)
        ' valor is a String, so each Decimal assigned to it below becomes text in the current
        ' culture before it reaches the row.
        Dim valor As String = ""
        Dim iCount As Integer = 0
        Dim dtDecision As New DataTable
        ' Type.GetType with these full framework names returns the same Type objects as
        ' GetType(Integer) and GetType(String).
        Dim intType As Type = Type.GetType("System.Int32")
        Dim stringType As Type = Type.GetType("System.String")
        ' idRequerimientoBcp must stay at index 0, because the requirement loop reads it back as
        ' row(0) for every query. The per-category columns are counted from index 2.
        dtDecision.Columns.Add("idRequerimientoBcp", intType)
        dtDecision.Columns.Add("descripcionRequerimiento", stringType)

        iCount = 0
        ' Called with the section and the exact name prefixes that the text boxes created below
        ' receive, before any of them are added in this run.
        ItemsDinamicos.Quitar(Me.ReportHeaderSection1, "txtNombreCategoria")
        ItemsDinamicos.Quitar(Me.DetailSection1, "txtCategoria", "txtTotalCategoria", "txtPonderacionCategoria", "txtRankingCategoria")
        ' The order of these rows fixes the column order, the heading order and the positional
        ' lookups in the requirement loop and the summary rows. All of them index TblCategoriaBcp
        ' the same way.
        For Each categoriaBcp As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoriaBcp.TblCategoriaBcp
            ' The column name uses idCategoriaRiesgo and must match the "=Fields.categoria"
            ' binding built below. Two categories with the same idCategoriaRiesgo make Columns.Add
            ' throw.
            dtDecision.Columns.Add("categoria" & categoriaBcp.idCategoriaRiesgo, stringType)

            ' Header cell for one category. Its x formula matches the detail cell's below, so each
            ' heading lines up with its values.
            Dim txtNombreCategoria As New TextBox
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtNombreCategoria})
            ' Slots are 2.2327 cm apart and cells are 2.0327 cm wide, which leaves a 0.2 cm gap.
            ' Slot 0 starts at 5.9076 cm and slot 1 at 8.1403 cm, to the right of the 5.34 cm
            ' requirement text.
            txtNombreCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.407607078552246 + 2.232703685760498 * iCount + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.809523820877075, Telerik.Reporting.Drawing.UnitType.Cm))
            ' The suffix is the slot index, which is 0 for the first category.
            txtNombreCategoria.Name = "txtNombreCategoria" & iCount
            txtNombreCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
            ' Reads row iCount of the table rather than categoriaBcp. They are the same row
            ' because iCount counts iterations from 0.
            txtNombreCategoria.Value = dsCategoriaBcp.TblCategoriaBcp(iCount).descripcionCategoria
            txtNombreCategoria.Style.Font.Bold = True

            ' A detail cell, repeated for every data row including the three summary rows appended
            ' at the end.
            Dim txtCategoria As New TextBox
            Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtCategoria})
            ' Same x as the heading above. A y of 0.0531 cm puts it at the top of the 0.6 cm
            ' detail section.
            txtCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.407607078552246 + 2.232703685760498 * iCount + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0531102754175663, Telerik.Reporting.Drawing.UnitType.Cm))
            txtCategoria.Name = "txtCategoria" & iCount
            txtCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
            ' For idCategoriaRiesgo 7 this gives "=Fields.categoria7", the column created at the
            ' top of this iteration.
            txtCategoria.Value = "=Fields.categoria" & categoriaBcp.idCategoriaRiesgo
            txtCategoria.Style.BorderStyle.Default = BorderType.None

            txtCategoria.Style.TextAlign = HorizontalAlign.Center
            iCount = iCount + 1
        Next


        ' The loop counts every category row, so this condition holds and the Total heading goes
        ' at slot count + 1. For 3 categories x = 5.4076 + 2.2327 * 4 + 0.5 = 14.8384 cm.
        If iCount = dsCategoriaBcp.TblCategoriaBcp.Count Then
            ' After this block iCount holds count + 1, and the three detail cells below are
            ' positioned from that value.
            iCount = iCount + 1
            Dim txtNombreCategoria As New TextBox
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtNombreCategoria})
            txtNombreCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.407607078552246 + 2.232703685760498 * iCount + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.809523820877075, Telerik.Reporting.Drawing.UnitType.Cm))
            txtNombreCategoria.Name = "txtNombreCategoria" & iCount
            txtNombreCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
            txtNombreCategoria.Value = My.Resources.Idioma.Total
            txtNombreCategoria.Style.Font.Bold = True
        End If
        If iCount = dsCategoriaBcp.TblCategoriaBcp.Count Then
            iCount = iCount + 2
            Dim txtNombreCategoria As New TextBox
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtNombreCategoria})
            txtNombreCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.407607078552246 + 2.232703685760498 * iCount + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.809523820877075, Telerik.Reporting.Drawing.UnitType.Cm))
            txtNombreCategoria.Name = "txtNombreCategoria" & iCount
            txtNombreCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
            txtNombreCategoria.Value = My.Resources.Idioma.Total
            txtNombreCategoria.Style.Font.Bold = True
        End If
        If iCount = dsCategoriaBcp.TblCategoriaBcp.Count Then
            iCount = iCount + 3
            Dim txtNombreCategoria As New TextBox
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtNombreCategoria})
            txtNombreCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.407607078552246 + 2.232703685760498 * iCount + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.809523820877075, Telerik.Reporting.Drawing.UnitType.Cm))
            txtNombreCategoria.Name = "txtNombreCategoria" & iCount
            txtNombreCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
            txtNombreCategoria.Value = My.Resources.Idioma.Total
            txtNombreCategoria.Style.Font.Bold = True
        End If

        ' These three columns must be added last and in this order, because the requirement rows
        ' address them by position as Columns.Count - 3, - 2 and - 1. The unsuffixed name
        ' "categoria" holds the requirement total. It never clashes with the per-category names,
        ' which always end in an id.
        dtDecision.Columns.Add("categoria", stringType)
        ' Detail cell for the requirement total, bound to the unsuffixed column.
        Dim txtTotalCategoria As New TextBox
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtTotalCategoria})
        ' This base is 1 cm less than the heading formula. With iCount = 4 the cell sits at 4.4076
        ' + 8.9308 + 0.5 = 13.8384 cm.
        txtTotalCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.407607078552246 + 2.232703685760498 * iCount + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0531102754175663, Telerik.Reporting.Drawing.UnitType.Cm))
        ' With three categories the names end in 4, the value of iCount here.
        txtTotalCategoria.Name = "txtTotalCategoria" & iCount
        txtTotalCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
        txtTotalCategoria.Value = "=Fields.categoria"
        txtTotalCategoria.Style.BorderStyle.Default = BorderType.None
        txtTotalCategoria.Style.TextAlign = HorizontalAlign.Center

        ' Added second to last, so it sits at Columns.Count - 2.
        dtDecision.Columns.Add("ponderacionCategoria", stringType)
        Dim txtPonderacionCategoria As New TextBox
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtPonderacionCategoria})
        ' With three categories iCount is 4, so x = 4.4076 + 2.2327 * 5 + 0.5 = 16.0711 cm, one
        ' slot to the right of the total cell.
        txtPonderacionCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.407607078552246 + 2.232703685760498 * (iCount + 1) + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0531102754175663, Telerik.Reporting.Drawing.UnitType.Cm))
        txtPonderacionCategoria.Name = "txtPonderacionCategoria" & iCount
        txtPonderacionCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
        txtPonderacionCategoria.Value = "=Fields.ponderacionCategoria"
        txtPonderacionCategoria.Style.BorderStyle.Default = BorderType.None

        txtPonderacionCategoria.Style.TextAlign = HorizontalAlign.Center


        ' Always the last column, Columns.Count - 1.
        dtDecision.Columns.Add("rankingCategoria", stringType)
        Dim txtRankingCategoria As New TextBox
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtRankingCategoria})
        ' With three categories x = 4.4076 + 2.2327 * 6 + 0.5 = 18.3038 cm. Each extra category
        ' moves all three summary cells 2.2327 cm to the right, and the report body is 22.7815 cm
        ' wide.
        txtRankingCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.407607078552246 + 2.232703685760498 * (iCount + 2) + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0531102754175663, Telerik.Reporting.Drawing.UnitType.Cm))
        txtRankingCategoria.Name = "txtRankingCategoria" & iCount
        txtRankingCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
        txtRankingCategoria.Value = "=Fields.rankingCategoria"
        txtRankingCategoria.Style.BorderStyle.Default = BorderType.None
        txtRankingCategoria.Style.TextAlign = HorizontalAlign.Center

        ' One row per requirement. With no requirements the table holds only the three summary
        ' rows.
        For Each requerimientoBcp As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimientosBcp.TblRequerimientoBcp
            ' NewRow returns a row with every column defined so far, so all category and summary
            ' columns can be filled by index before the row is added.
            Dim row As DataRow = dtDecision.NewRow
            row("idRequerimientoBcp") = requerimientoBcp.idRequerimientoBcp
            row("descripcionRequerimiento") = requerimientoBcp.descripcionRequerimiento
            Dim valorTotalReq As Decimal = 0
            ' Columns 2 to Count - 4 are the category columns. Column iCount maps to category row
            ' iCount - 2 because both were created in the same loop order. This makes one service
            ' call per requirement and category.
            For iCount = 2 To dtDecision.Columns.Count - 4
                ' The query gets idCategoriaBcp, while the column name was built from
                ' idCategoriaRiesgo. Both come from row iCount - 2 of the same table. row(0)
                ' passes the requirement id as Object.
                Dim dsExpoRiesgoBcp As DsActividadMonitoreo = monitoreo.ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorActividad(row(0), dsCategoriaBcp.TblCategoriaBcp(iCount - 2).idCategoriaBcp, Me.IdMonitoreoBcp, Me.IdActividadCritica)
                valor = ""
                ' When the query returns several rows the last one wins. With none, valor stays ""
                ' and the cell is left empty. Math.Round rounds midpoints to the even digit by
                ' default, so 0.125 becomes 0.12, and the result is stored as text.
                For Each expoRiesgoBcp As DsActividadMonitoreo.TblActividadMonitoreoRow In dsExpoRiesgoBcp.TblActividadMonitoreo
                    valor = Math.Round(expoRiesgoBcp.valorExpoRiesgo, 2)
                Next
                ' The column is written even when valor is "", so cells without data hold an empty
                ' string rather than DBNull.
                row(dtDecision.Columns(iCount)) = valor
            Next
            ' The For loop above leaves iCount one past its end value, which is Columns.Count - 3,
            ' the "categoria" total column. This If and the two below then fill total, weighting
            ' and ranking in turn, and each one relies on the increment in the block before it.
            ' With 3 categories there are 8 columns: the loop runs 2 to 4 and exits at 5, then 6
            ' and 7 follow. With no categories the loop does not run, and iCount is already 2 = 5
            ' - 3.
            If iCount = dtDecision.Columns.Count - 3 Then
                valor = ""
                ' The total for the whole requirement comes from the DAO, not from summing the
                ' cells just written.
                Dim totalCategorias As Decimal = daoActividad.ObtenerTotalExpoRiesgoPorReqDeActividadSegunCategoria(row(0), Me.IdMonitoreoBcp, Me.IdActividadCritica)
                ' The Decimal is converted to text with the current culture and is not rounded,
                ' unlike the category cells.
                valor = totalCategorias
                row(dtDecision.Columns(iCount)) = valor
                iCount = iCount + 1
            End If
            If iCount = dtDecision.Columns.Count - 2 Then
                valor = ""
                ' Read as Decimal and, like the total, stored as unrounded text.
                Dim pontotalCategorias As Decimal = daoActividad.ObtenerPonderacionExpoRiesgoDeReqAsociadoActividadSegunCategorias(row(0), Me.IdMonitoreoBcp, Me.IdActividadCritica)
                valor = pontotalCategorias
                row(dtDecision.Columns(iCount)) = valor
                iCount = iCount + 1
            End If
            If iCount = dtDecision.Columns.Count - 1 Then
                valor = ""
                ' Also returned as Decimal and stored in its text form.
                Dim rankingcategoriaReq As Decimal = daoActividad.ObtenerRankingExpoRiesgoDeReqAsociadoActividadSegunCategorias(row(0), Me.IdMonitoreoBcp, Me.IdActividadCritica)
                valor = rankingcategoriaReq
                row(dtDecision.Columns(iCount)) = valor
            End If
            ' The row is added only after every column is set. With three categories it holds id,
            ' description, three cells, total, weighting and ranking.
            dtDecision.Rows.Add(row)
        Next

        ' Holds idCategoriaBcp, the same id the per-cell query uses, not the idCategoriaRiesgo
        ' used in the column names.
        Dim categoriaID As Integer

        ' count indexes TblCategoriaBcp and columna indexes the table. They move together, so
        ' columna is always count + 2.
        Dim count As Integer = 0
        Dim columna As Integer
        valor = ""

        ' All three rows come from NewRow. Columns 0 and 1 and the last three columns are never
        ' written in these rows and stay DBNull.
        Dim rowTotalCategoria As DataRow = Nothing
        Dim rowPonderacionCategoria As DataRow = Nothing
        Dim rowRankingCategoria As DataRow = Nothing
        Dim totalExpoRiesgoCategoria As String = ""
        Dim ponderacionCategoria As String = ""
        Dim rankingCategoria As String = ""
        columna = 2
        count = 0

        'Total
        rowTotalCategoria = dtDecision.NewRow
        ' Summary rows leave columns 0 and 1 empty and write into the category columns starting at
        ' index 2. count walks TblCategoriaBcp in the order the columns were created. The values
        ' are stored as strings because every category column is typed String.
        For iCount = 2 To dtDecision.Columns.Count - 4
            ' Uses the same category order as the column loop, so count 0 lines up with column 2.
            categoriaID = dsCategoriaBcp.TblCategoriaBcp(count).idCategoriaBcp
            ' The DAO result passes through the String variable before it is stored.
            totalExpoRiesgoCategoria = daoActividad.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeActividad(categoriaID, Me.IdMonitoreoBcp, Me.IdActividadCritica)
            rowTotalCategoria(columna) = totalExpoRiesgoCategoria
            columna = columna + 1
            count = count + 1
        Next
        ' Both indices are reset before each pass. Without the reset, the weighting loop would
        ' start past the last category.
        count = 0
        columna = 2
        rowPonderacionCategoria = dtDecision.NewRow

        'Ponderacion
        For iCount = 2 To dtDecision.Columns.Count - 4
            categoriaID = dsCategoriaBcp.TblCategoriaBcp(count).idCategoriaBcp
            ' Weighting and ranking come from the category DAO, while the total came from the
            ' activity DAO.
            ponderacionCategoria = daoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeActividad(categoriaID, Me.IdMonitoreoBcp, Me.IdActividadCritica)
            rowPonderacionCategoria(columna) = ponderacionCategoria
            columna = columna + 1
            count = count + 1
        Next
        count = 0
        columna = 2
        rowRankingCategoria = dtDecision.NewRow

        'Ranking
        For iCount = 2 To dtDecision.Columns.Count - 4
            categoriaID = dsCategoriaBcp.TblCategoriaBcp(count).idCategoriaBcp
            ' Written into the same column positions as the total and weighting rows above.
            rankingCategoria = daoCategoriaMonitoreo.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeActividad(categoriaID, Me.IdMonitoreoBcp, Me.IdActividadCritica)
            rowRankingCategoria(columna) = rankingCategoria
            columna = columna + 1
            count = count + 1
        Next

        'Se añade el total
        dtDecision.Rows.Add(rowTotalCategoria)

        'Se añade la ponderacion
        dtDecision.Rows.Add(rowPonderacionCategoria)

        'Se añade el ranking
        dtDecision.Rows.Add(rowRankingCategoria)



        ' The data goes on the processing instance passed as sender. The definition keeps
        ' DataSource as Nothing so this event keeps firing.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        ' Row order is kept: requirement rows first, then total, weighting and ranking, and the
        ' detail section prints them in that order.
        dtMatrizExpoRiesgo.Merge(dtDecision)

        ' The member name matches the table name "Table" given when dtMatrizExpoRiesgo was
        ' created. Merge has already copied dtDecision's columns and rows into it.
        processingReport.DataMember = "Table"
        processingReport.DataSource = dtMatrizExpoRiesgo

    End Sub

    ''' <summary>
    ''' Runs separately from the report's handler and never reads the matrix table. It queries its
    ''' own data set by monitoring and activity.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, AlignedPositions)
        ' With the legend hidden, the series name set below never appears in a legend.
        Chart1.Legend.Visible = False

        ' A single series, in which each category becomes one bar.
        Dim serie As New ChartSeries

        ' Clearing first means each firing starts from an empty series and axis. Bars and labels
        ' are then added in step, so label i belongs to bar i.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serie.Name = My.Resources.Idioma.TipoArea
        serie.Type = CType(1, ChartSeriesType)
        ' These series-wide colours are replaced per bar in the loop below.
        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.YellowGreen
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
        serie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, AlignedPositions)
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        ' Both arrays hold nine colors paired by index. The loop below wraps at 9, so each array
        ' must keep at least nine entries.
        Dim serieColor As System.Drawing.Color() = New System.Drawing.Color() {System.Drawing.Color.DarkCyan, System.Drawing.Color.Maroon, System.Drawing.Color.Purple, System.Drawing.Color.DarkRed, System.Drawing.Color.Khaki, System.Drawing.Color.DodgerBlue, System.Drawing.Color.DarkMagenta, System.Drawing.Color.MediumVioletRed, System.Drawing.Color.SeaGreen}
        Dim serieSecondColor = New System.Drawing.Color() {System.Drawing.Color.MediumAquamarine, System.Drawing.Color.Chocolate, System.Drawing.Color.MediumPurple, System.Drawing.Color.Red, System.Drawing.Color.FloralWhite, System.Drawing.Color.DeepSkyBlue, System.Drawing.Color.Orchid, System.Drawing.Color.MediumOrchid, System.Drawing.Color.LightSeaGreen}


        ' Resolved again here because the matrix handler's DAO variable is local to that method.
        Dim daoCategoriaMonitoreo As AccesoDatos.PlanContinuidadNegocio.IDaoCategoriaMonitoreo = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

        ' One row per category, each carrying a weighting and a description.
        Dim dsFactor As DsCategoriaMonitoreoBcp = daoCategoriaMonitoreo.ConsultarFactorExpoDeCategoriasSegunReqDeActividad(Me.IdMonitoreoBcp, Me.IdActividadCritica)

        For Each CategoriabcpRow As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsFactor.TblCategoriaMonitoreoBcp
            ' One bar per row of dsFactor, in row order, with the value converted to Double.
            serie.AddItem(Convert.ToDouble(CategoriabcpRow.ponderacionExpoRiesgo))
            ' Reset for each category so labels do not carry over.
            Dim cadena As String = ""
            Dim categoria As String = CategoriabcpRow.descripcionCategoria
            Dim cate() As String
            ' Split keeps an empty string between consecutive spaces, which is why empty entries
            ' are checked below.
            cate = Split(categoria, " ")

            ' Axis labels are abbreviated. Only words at positions 0 to 3 that are longer than
            ' four characters are kept, cut to four characters, and shorter words are dropped.
            ' "Riesgo de infraestructura tecnológica" gives " Ries infr tecn" with a leading
            ' space. Empty entries from double spaces still count as positions, and a name made
            ' only of short words gives an empty label.
            For i As Integer = 0 To cate.Length - 1
                If cate(i) <> "" Then
                    ' Count on a String is the LINQ count of its characters, equal to its Length.
                    ' And evaluates both operands, and both are safe here.
                    If (i < 4 And cate(i).Count > 4) Then
                        ' Remove(4) keeps characters 0 to 3.
                        Dim nueva As String = cate(i).Remove(4)
                        cadena = cadena & " " & nueva
                    End If
                End If
            Next i

            ' Added in the same iteration as its bar, so labels and bars stay in the same order.
            Chart1.PlotArea.XAxis.AddItem(cadena)
        Next


        ' One palette index shared by both colour arrays.
        Dim counter As Integer = 0
        ' Runs after every bar exists, so colours follow bar order, not category id.
        For Each point In serie.Items
            ' After nine bars the palette restarts, so the tenth bar uses index 0 and the eleventh
            ' index 1.
            If counter > 8 Then
                counter = 0
            End If
            ' Both arrays use the same index, so each bar gets the matching pair of main and
            ' second colour.
            point.Appearance.FillStyle.MainColor = serieColor(counter)
            point.Appearance.FillStyle.SecondColor = serieSecondColor(counter)
            counter = counter + 1
        Next

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, AlignedPositions)
        ' With Auto off, the fixed Y of 25 below takes effect.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 25.0
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        ' With AutoScale off, the axis shows the items added by AddItem above instead of a
        ' computed range.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        ' The series is attached last, after its items and colours are set. The Clear at the start
        ' makes it the only series.
        Chart1.Series.Add(serie)
    End Sub

#Region "Licencia"
    ''' <summary>
    ''' Reads the first row of the license data set and fails when no row comes back.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim config As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Built directly with New rather than through LocalizadorServicios, unlike the other data
        ' access in this class.
        Dim config1 As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dataset1 As DataSet = config1.LicenciaAdquirida(IdEmpresa)

        ' Reads nombreEmpresa from the first table of the returned data set and joins the Object
        ' value into the string.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dataset1.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
#End Region

    'NOTE: The following procedure is required by the telerik Reporting Designer
    'It can be modified using the telerik Reporting Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteExpoRiesgoReqPorActividad))
        Dim chartmarginstitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim corners1 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners
        Dim chartmargins1 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins
        Dim reportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim reportParameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim reportParameter3 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection
        Me.DetailSection1 = New Telerik.Reporting.DetailSection
        Me.TextBox10 = New Telerik.Reporting.TextBox
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection
        Me.TextBox7 = New Telerik.Reporting.TextBox
        Me.Shape2 = New Telerik.Reporting.Shape
        Me.Shape4 = New Telerik.Reporting.Shape
        Me.txtTitulo = New Telerik.Reporting.TextBox
        Me.TextBox3 = New Telerik.Reporting.TextBox
        Me.TextBox1 = New Telerik.Reporting.TextBox
        Me.txtZalsanex = New Telerik.Reporting.TextBox
        Me.Shape1 = New Telerik.Reporting.Shape
        Me.ReportFooterSection1 = New Telerik.Reporting.ReportFooterSection
        Me.Chart1 = New Telerik.Reporting.Chart
        Me.TextBox2 = New Telerik.Reporting.TextBox
        Me.TextBox4 = New Telerik.Reporting.TextBox
        Me.TextBox12 = New Telerik.Reporting.TextBox
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox10})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0416666679084301, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.010456085205078125, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.341269016265869, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.41999998688697815, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Value = "=Fields.idRequerimientoBcp + "" "" + Fields.descripcionRequerimiento"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox12})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.633234024047852, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(8.12169361114502, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000000238418579, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
        '
        'ReportHeaderSection1
        '
        Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(4.5412702560424805, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox7, Me.Shape2, Me.Shape4, Me.txtTitulo, Me.TextBox3, Me.TextBox1, Me.txtZalsanex, Me.Shape1})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.167725086212158, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.447089672088623, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.4735448658466339, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'Shape2
        '
        Me.Shape2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0416666679084301, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.1639584302902222, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(22.6661434173584, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.15852993726730347, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape2.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0!, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'Shape4
        '
        Me.Shape4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0416666679084301, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.007708390709012747, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(22.6661434173584, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.15853025019168854, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape4.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0!, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.095238208770752, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.3740742206573486, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.573545455932617, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Bold = True
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0!, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Value = "=ReporteMatrizExpoRiesgoReqVsActividad()"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3952382802963257, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(8.449206352233887, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7603176236152649, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.873544692993164, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388887524604797, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.StyleName = "PageInfo"
        Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
        '
        'txtZalsanex
        '
        Me.txtZalsanex.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.2047620564699173, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtZalsanex.Name = "txtZalsanex"
        Me.txtZalsanex.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.873544692993164, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388889908790588, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtZalsanex.Style.Color = System.Drawing.Color.Blue
        Me.txtZalsanex.Style.Font.Bold = True
        Me.txtZalsanex.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0!, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtZalsanex.Value = "ControlRisk"
        '
        'Shape1
        '
        Me.Shape1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0416666679084301, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.7264584302902222, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Shape1.Name = "Shape1"
        Me.Shape1.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(22.6661434173584, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape1.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0!, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'ReportFooterSection1
        '
        Me.ReportFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(8.30000114440918, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Chart1, Me.TextBox2, Me.TextBox4})
        Me.ReportFooterSection1.Name = "ReportFooterSection1"
        '
        'Chart1
        '
        Me.Chart1.BitmapResolution = 96.0!
        chartmarginstitle1.Bottom = CType(resources.GetObject("ChartMarginsTitle1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle1.Left = CType(resources.GetObject("ChartMarginsTitle1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle1.Right = CType(resources.GetObject("ChartMarginsTitle1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle1.Top = CType(resources.GetObject("ChartMarginsTitle1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.ChartTitle.Appearance.Dimensions.Margins = chartmarginstitle1
        Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = CType(2, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.ChartTitle.Appearance.Visible = False
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart1.ChartTitle.Visible = False
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.IntelligentLabelsEnabled = True
        Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.899999618530273, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.Gray
        corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Round
        corners1.RoundSize = 6
        corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Round
        Me.Chart1.PlotArea.Appearance.Corners = corners1
        chartmargins1.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Right = CType(resources.GetObject("ChartMargins1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = chartmargins1
        Me.Chart1.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        Me.Chart1.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
        Me.Chart1.PlotArea.Appearance.Position.Auto = False
        Me.Chart1.PlotArea.Appearance.Position.X = 48.2!
        Me.Chart1.PlotArea.Appearance.Position.Y = 14.45!
        Me.Chart1.PlotArea.EmptySeriesMessage.Appearance.Visible = True
        Me.Chart1.PlotArea.EmptySeriesMessage.Visible = True
        Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.DimGray
        Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Width = 0!
        Me.Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.PlotArea.YAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.Black
        Me.Chart1.PlotArea.YAxis.Appearance.MinorGridLines.Width = 0!
        Me.Chart1.PlotArea.YAxis.Appearance.MinorTick.Width = 0!
        Me.Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.PlotArea.YAxis2.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.768783569335938, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.652910232543945, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.899999141693115, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.706019878387451, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.768783569335938, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.4854840040206909, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox2.Style.Font.Italic = True
        Me.TextBox2.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0!, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox2.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox2.Value = "=Requerimiento()"
        '
        'TextBox4
        '
        Me.TextBox4.Angle = 270
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.299999237060547, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.02655513770878315, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.5468895435333252, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.652911186218262, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox4.Style.Font.Bold = False
        Me.TextBox4.Style.Font.Italic = False
        Me.TextBox4.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0!, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox4.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox4.Value = "=ExpoRiesgo()"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.10582010447978973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.499798774719238, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Value = "=Licencia(Parameters.IdEmpresa)"
        '
        'ReporteExpoRiesgoReqPorActividad
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1, Me.ReportFooterSection1})
        Me.PageSettings.Landscape = True
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        reportParameter1.Name = "IdEmpresa"
        reportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        reportParameter2.Name = "IdMonitoreoBcp"
        reportParameter2.Type = Telerik.Reporting.ReportParameterType.[Integer]
        reportParameter3.Name = "IdActividadCritica"
        reportParameter3.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(reportParameter1)
        Me.ReportParameters.Add(reportParameter2)
        Me.ReportParameters.Add(reportParameter3)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(22.781482696533203, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    ''' <summary>
    ''' Besides the designer's TextBox10, it receives the category, total, weighting and ranking
    ''' cells at run time.
    ''' </summary>
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    ''' <summary>
    ''' Receives one heading per category plus the Total heading at run time.
    ''' </summary>
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents Shape2 As Telerik.Reporting.Shape
    Friend WithEvents Shape4 As Telerik.Reporting.Shape
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents txtZalsanex As Telerik.Reporting.TextBox
    Friend WithEvents Shape1 As Telerik.Reporting.Shape
    ''' <summary>
    ''' Prints the requirement id and description side by side in each detail row.
    ''' </summary>
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    Friend WithEvents ReportFooterSection1 As Telerik.Reporting.ReportFooterSection
    ''' <summary>
    ''' WithEvents is required for the Handles Chart1.NeedDataSource clause on the chart handler.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Shows the licence line that Licencia builds from the IdEmpresa parameter.
    ''' </summary>
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox

End Class
