' Builds a Telerik report that shows a matrix of ExpoRiesgo values, with one row per area selected
' in a monitoring and one column per selected category. Each area row also gets total, ponderación
' and ranking columns, and three closing rows hold the same three figures per category. Callers
' set IdEmpresa and IdMonitoreoBcp before rendering: each setter copies its value into the report
' parameter of the same name, and every data handler below reads the stored fields. The
' constructor clears DataSource, so NeedDataSource builds the text boxes and a DataTable whose
' column names match their field expressions, then binds that table. Two chart handlers draw bar
' charts of area and category ponderaciones, and shared functions return localized captions, the
' company name and a license line.
Imports System.Data
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports System.Collections.Generic
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa


Partial Public Class ReporteExpoRiesgoPorArea

    Public Sub New()
        InitializeComponent()
        ' Telerik raises NeedDataSource only while DataSource is Nothing, so clearing whatever the
        ' designer assigned makes ReporteExpoRiesgoPorArea_NeedDataSource the only data path.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    ''' <summary>
    ''' The setter writes the "IdEmpresa" report parameter first and then the backing field, so both
    ''' hold the same value. The category query in NeedDataSource reads the field, so set it before
    ''' the report is processed.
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
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Private _idMonitoreoBcp As Integer
    ''' <summary>
    ''' Kept in step with the "IdMonitoreoBcp" report parameter in the same way as IdEmpresa. Every
    ''' query in the data and chart handlers is scoped by this field.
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
    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns Object. It resolves the company service, loads
    ''' the company by id and reads the name from the first row of tblEmpresa. An id with no
    ''' matching row leaves the table empty, and indexing row 0 then throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio( _
                        LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsActual As DsEmpresa = servEmpresa.CargarEmpresa(IdEmpresa)
        Return dsActual.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Pagina and the accessors below only return localized caption strings from the Idioma
    ''' resources. They are Shared, so they can be called without an instance of the report.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function
    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreasOrganizacionales
    End Function
    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.ExpoRiesgo
    End Function
    Public Shared Function ReporteMatrizExpoRiesgoCategoriasVsArea() As String
        Return My.Resources.Idioma.ReporteMatrizExpoRiesgoCategoriasVsArea
    End Function

    ''' <summary>
    ''' Builds the matrix at render time. It removes text boxes left by an earlier run, then creates
    ''' one header cell and one detail cell per selected category, plus Total, ponderación and
    ''' ranking cells. It then fills a DataTable with one row per area and three summary rows and
    ''' binds it to the processing report. The column order of tablaFinal is fixed: 0 idArea, 1
    ''' nombreArea, 2 to N+1 one column per category, N+2 categoria (total), N+3
    ''' ponderacionCategoria, N+4 rankingCategoria. The index arithmetic below depends on that
    ''' order.
    ''' </summary>
    Private Sub ReporteExpoRiesgoPorArea_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim tabla As New DataTable("Table")
        tabla.Clear()

        ' The dynamic text boxes created below are named with these same prefixes followed by a
        ' number, and each call passes the section that holds them.
        ItemsDinamicos.Quitar(Me.ReportHeaderSection1, "txtNombreCategoria")
        ItemsDinamicos.Quitar(Me.DetailSection1, "txtCategoria", "txtTotalCategoria", "txtPonderacionCategoria", "txtRankingCategoria")

        Dim valorExpoRiesgo As String

        Dim servMonitoreoBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim servDaoAreaMon As PlanContinuidadNegocio.IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
        Dim servDaoCategoriaMon As PlanContinuidadNegocio.IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

        ' Both result sets are indexed by position later. Row k of TblCategoriaBcp supplies column
        ' k+2, its header text and the category id used in every per-category query.
        Dim dsAreasSeleccionadas As DsAreaMonitoreoBcp = servMonitoreoBcp.ConsultarAreasSeleccionadasEnMonitoreoActual(Me.IdMonitoreoBcp)
        Dim dsCategoriasMonSeleccionadas As DsCategoriaBcp = servMonitoreoBcp.ConsultarCategoriasSeleccionadasEnMonitoreoActual(Me.IdEmpresa, Me.IdMonitoreoBcp)

        Dim tablaFinal As New DataTable
        Dim tipoInt As Type = System.Type.GetType("System.Int32")
        Dim tipoString As Type = System.Type.GetType("System.String")
        Dim indice As Integer

        'Agrega columnas
        tablaFinal.Columns.Add("idArea", tipoInt)
        tablaFinal.Columns.Add("nombreArea", tipoString)
        indice = 0
        ' For N categories this adds N columns named "categoria" plus idCategoriaRiesgo. It also
        ' adds a bold header box and a bordered, centred detail box per category, placed in slot
        ' indice.
        For Each lineaCategoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoriasMonSeleccionadas.TblCategoriaBcp
            tablaFinal.Columns.Add("categoria" + CStr(lineaCategoria.idCategoriaRiesgo), tipoString)
            Dim textBoxtNombreCategoria As Telerik.Reporting.TextBox
            textBoxtNombreCategoria = New Telerik.Reporting.TextBox
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {textBoxtNombreCategoria})
            ' Slots are 2.2327 cm apart and boxes are 2.0327 cm wide, which leaves a 0.2 cm gap.
            ' For example, slot 0 starts at 5.4076 + 0.5 = 5.9076 cm and slot 1 at 8.1403 cm.
            textBoxtNombreCategoria.Location = New Telerik.Reporting.Drawing.PointU( _
            New Telerik.Reporting.Drawing.Unit(5.407607078552246 + 2.232703685760498 * indice + 0.5, _
            Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
            3.809523820877075, _
            Telerik.Reporting.Drawing.UnitType.Cm))
            textBoxtNombreCategoria.Name = "txtNombreCategoria" + CStr(indice)
            textBoxtNombreCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit( _
            2.032703685760498, _
            Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
            0.059999984502792358, _
            Telerik.Reporting.Drawing.UnitType.Cm))
            ' indice equals the position of lineaCategoria in the table here, so this reads the
            ' description of the same category whose column was just added.
            textBoxtNombreCategoria.Value = dsCategoriasMonSeleccionadas.TblCategoriaBcp(indice).descripcionCategoria
            textBoxtNombreCategoria.Style.Font.Bold = True
            Dim textBoxCategoria As Telerik.Reporting.TextBox
            textBoxCategoria = New Telerik.Reporting.TextBox
            Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {textBoxCategoria})
            textBoxCategoria.Location = New Telerik.Reporting.Drawing.PointU( _
            New Telerik.Reporting.Drawing.Unit(5.407607078552246 + 2.232703685760498 * indice + 0.5, _
            Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
            0.053110275417566299, _
            Telerik.Reporting.Drawing.UnitType.Cm))
            textBoxCategoria.Name = "txtCategoria" + CStr(indice)
            textBoxCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit( _
            2.032703685760498, _
            Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
            0.059999984502792358, _
            Telerik.Reporting.Drawing.UnitType.Cm))
            ' The expression names the column added at the top of this iteration. Both use
            ' idCategoriaRiesgo, so the cell finds its data only while the two strings stay
            ' identical.
            textBoxCategoria.Value = "=Fields.categoria" + CStr(lineaCategoria.idCategoriaRiesgo)
            textBoxCategoria.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
            textBoxCategoria.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
            indice = indice + 1
        Next

        ' After the loop indice equals the row count N, so this branch runs and moves indice to
        ' N+1. That places the Total header one empty slot past the last category. With N = 3 it
        ' lands at 5.9076 + 2.2327 × 4 = 14.84 cm.
        If indice = dsCategoriasMonSeleccionadas.TblCategoriaBcp.Count Then
            indice = indice + 1
            Dim textBoxtNombreCategoria As Telerik.Reporting.TextBox
            textBoxtNombreCategoria = New Telerik.Reporting.TextBox
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {textBoxtNombreCategoria})
            textBoxtNombreCategoria.Location = New Telerik.Reporting.Drawing.PointU( _
            New Telerik.Reporting.Drawing.Unit(5.407607078552246 + 2.232703685760498 * indice + 0.5, _
            Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
            3.809523820877075, _
            Telerik.Reporting.Drawing.UnitType.Cm))
            textBoxtNombreCategoria.Name = "txtNombreCategoria" + CStr(indice)
            textBoxtNombreCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit( _
            2.032703685760498, _
            Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
            0.059999984502792358, _
            Telerik.Reporting.Drawing.UnitType.Cm))
            textBoxtNombreCategoria.Value = My.Resources.Idioma.Total
            textBoxtNombreCategoria.Style.Font.Bold = True
        End If
        If indice = dsCategoriasMonSeleccionadas.TblCategoriaBcp.Count Then
            indice = indice + 2
            Dim textBoxtNombreCategoria As Telerik.Reporting.TextBox
            textBoxtNombreCategoria = New Telerik.Reporting.TextBox
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {textBoxtNombreCategoria})
            textBoxtNombreCategoria.Location = New Telerik.Reporting.Drawing.PointU( _
            New Telerik.Reporting.Drawing.Unit(5.407607078552246 + 2.232703685760498 * indice + 0.5, _
            Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
            3.809523820877075, _
            Telerik.Reporting.Drawing.UnitType.Cm))
            textBoxtNombreCategoria.Name = "txtNombreCategoria" + CStr(indice)
            textBoxtNombreCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit( _
            2.032703685760498, _
            Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
            0.059999984502792358, _
            Telerik.Reporting.Drawing.UnitType.Cm))
            textBoxtNombreCategoria.Value = My.Resources.Idioma.Total
            textBoxtNombreCategoria.Style.Font.Bold = True
        End If
        If indice = dsCategoriasMonSeleccionadas.TblCategoriaBcp.Count Then
            indice = indice + 3
            Dim textBoxtNombreCategoria As Telerik.Reporting.TextBox
            textBoxtNombreCategoria = New Telerik.Reporting.TextBox
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {textBoxtNombreCategoria})
            textBoxtNombreCategoria.Location = New Telerik.Reporting.Drawing.PointU( _
            New Telerik.Reporting.Drawing.Unit(5.407607078552246 + 2.232703685760498 * indice + 0.5, _
            Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
            3.809523820877075, _
            Telerik.Reporting.Drawing.UnitType.Cm))
            textBoxtNombreCategoria.Name = "txtNombreCategoria" + CStr(indice)
            textBoxtNombreCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit( _
            2.032703685760498, _
            Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
            0.059999984502792358, _
            Telerik.Reporting.Drawing.UnitType.Cm))
            textBoxtNombreCategoria.Value = My.Resources.Idioma.Total
            textBoxtNombreCategoria.Style.Font.Bold = True

        End If
        ' The per-area total column follows the category columns. Its detail box uses indice (N+1
        ' at this point) with a base 1 cm smaller than the category cells. With N = 3 it sits at
        ' 4.9076 + 8.9308 = 13.84 cm.
        tablaFinal.Columns.Add("categoria", tipoString)
        Dim textBoxTotalCategoria As Telerik.Reporting.TextBox
        textBoxTotalCategoria = New Telerik.Reporting.TextBox
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {textBoxTotalCategoria})
        textBoxTotalCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit( _
        4.407607078552246 + 2.232703685760498 * indice + 0.5, _
        Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
        0.053110275417566299, _
        Telerik.Reporting.Drawing.UnitType.Cm))
        ' The suffix is the current indice rather than a running count, so the total, ponderación
        ' and ranking boxes all end in the same number.
        textBoxTotalCategoria.Name = "txtTotalCategoria" + CStr(indice)
        textBoxTotalCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, _
        Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792358, _
        Telerik.Reporting.Drawing.UnitType.Cm))
        textBoxTotalCategoria.Value = "=Fields.categoria"
        textBoxTotalCategoria.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        textBoxTotalCategoria.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center

        tablaFinal.Columns.Add("ponderacionCategoria", tipoString)
        Dim textBoxPonderacionCategoria As Telerik.Reporting.TextBox
        textBoxPonderacionCategoria = New Telerik.Reporting.TextBox
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {textBoxPonderacionCategoria})
        ' Placed one slot to the right of the total box, and bound to the ponderacionCategoria
        ' column added just above.
        textBoxPonderacionCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit( _
        4.407607078552246 + 2.232703685760498 * (indice + 1) + 0.5, _
        Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
        0.053110275417566299, _
        Telerik.Reporting.Drawing.UnitType.Cm))
        textBoxPonderacionCategoria.Name = "txtPonderacionCategoria" + CStr(indice)
        textBoxPonderacionCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit( _
        2.032703685760498, _
        Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
        0.059999984502792358, _
        Telerik.Reporting.Drawing.UnitType.Cm))
        textBoxPonderacionCategoria.Value = "=Fields.ponderacionCategoria"
        textBoxPonderacionCategoria.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        textBoxPonderacionCategoria.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center

        tablaFinal.Columns.Add("rankingCategoria", tipoString)
        Dim textBoxRankingCategoria As Telerik.Reporting.TextBox
        textBoxRankingCategoria = New Telerik.Reporting.TextBox
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {textBoxRankingCategoria})
        ' Placed two slots to the right of the total box, and bound to the rankingCategoria
        ' column.
        textBoxRankingCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit( _
        4.407607078552246 + 2.232703685760498 * (indice + 2) + 0.5, _
        Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
        0.053110275417566299, _
        Telerik.Reporting.Drawing.UnitType.Cm))
        textBoxRankingCategoria.Name = "txtRankingCategoria" + CStr(indice)
        textBoxRankingCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit( _
        2.032703685760498, _
        Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit( _
        0.059999984502792358, _
        Telerik.Reporting.Drawing.UnitType.Cm))
        textBoxRankingCategoria.Value = "=Fields.rankingCategoria"
        textBoxRankingCategoria.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        textBoxRankingCategoria.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center

        Dim i_, diferencilla As Integer

        ' Each area produces one DataRow. It fills every category cell with a per-category query,
        ' then the three trailing columns from area-level queries keyed by idArea, which is read
        ' back from column 0.
        For Each lineaAreaMon As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dsAreasSeleccionadas.TblAreaMonitoreoBcp

            Dim rowTablaFinal As DataRow = tablaFinal.NewRow()
            rowTablaFinal("idArea") = lineaAreaMon.idArea
            rowTablaFinal("nombreArea") = lineaAreaMon.nombreArea

            Dim totalExpoRiesgoPorArea As Decimal
            totalExpoRiesgoPorArea = 0

            ' Columns.Count is N+5, so this visits columns 2 to N+1, which are exactly the
            ' category columns. Column i_ maps to category row i_-2. When N = 0 the body never
            ' runs.
            For i_ = 2 To tablaFinal.Columns.Count - 4

                ' Issues one service call per area and category, so A areas and N categories cost
                ' A × N round trips. The query uses idCategoriaBcp, while the column name was
                ' built from idCategoriaRiesgo.
                Dim dsValorExpoRiesgoMonCat As DsAreaMonitoreoBcp = servMonitoreoBcp.ConsultarExpoRiesgoDeAreaPorCategoria(rowTablaFinal(0), _
                                                dsCategoriasMonSeleccionadas.TblCategoriaBcp(i_ - 2).idCategoriaBcp, Me.IdMonitoreoBcp)
                ' The reset makes a category with no result rows show an empty string instead of
                ' the previous category's value.
                valorExpoRiesgo = ""

                For Each lineaAreaMon_ As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dsValorExpoRiesgoMonCat.TblAreaMonitoreoBcp
                    ' If several rows come back, the last one wins. The value is rounded to two
                    ' decimals and stored as text. For example, 3.14159 becomes 3.14.
                    valorExpoRiesgo = Math.Round(lineaAreaMon_.valorExpoRiesgo, 2)
                Next
                rowTablaFinal.Item(tablaFinal.Columns(i_)) = valorExpoRiesgo

            Next

            ' A VB For loop leaves its counter one past the upper bound, so here i_ is N+2, which
            ' is Columns.Count - 3. This holds even for N = 0, where i_ stays at 2 and Count is 5.
            ' The three If blocks then fill columns N+2, N+3 and N+4 in turn, each advancing i_.
            If i_ = tablaFinal.Columns.Count - 3 Then
                valorExpoRiesgo = ""
                Dim dsTotalExpoRiesgoPorArea As DsAreaMonitoreoBcp = servDaoAreaMon.ConsultarTotalExpoRiesgoPorAreaEnMonitoreoActual(rowTablaFinal(0), _
                                                                             Me.IdMonitoreoBcp)
                ' Reads the first row without a check, so the total query must return at least one
                ' row for each area. Unlike the category cells, this value is not rounded.
                valorExpoRiesgo = dsTotalExpoRiesgoPorArea.TblAreaMonitoreoBcp(0).valorExpoRiesgo
                rowTablaFinal.Item(tablaFinal.Columns(i_)) = valorExpoRiesgo
                i_ = i_ + 1
            End If
            If i_ = tablaFinal.Columns.Count - 2 Then
                valorExpoRiesgo = ""
                ' The Decimal result is turned into text by assigning it to the String variable
                ' before it is stored in the ponderacionCategoria column.
                Dim ponderacionExpoRiesgo As Decimal = servDaoAreaMon.ObtenerPonderacionExpoRiesgoPorAreaSegunCategorias( _
                                                                rowTablaFinal(0), Me.IdMonitoreoBcp)
                valorExpoRiesgo = ponderacionExpoRiesgo
                rowTablaFinal.Item(tablaFinal.Columns(i_)) = valorExpoRiesgo
                i_ = i_ + 1
            End If
            If i_ = tablaFinal.Columns.Count - 1 Then
                valorExpoRiesgo = ""
                ' The ranking comes back as a Decimal and is stored as text in the last column,
                ' N+4.
                Dim rankingExpoRiesgo As Decimal = servDaoAreaMon.ObtenerRankingExpoRiesgoPorAreaSegunCategorias( _
                                                                rowTablaFinal(0), Me.IdMonitoreoBcp)
                valorExpoRiesgo = rankingExpoRiesgo
                rowTablaFinal.Item(tablaFinal.Columns(i_)) = valorExpoRiesgo
            End If

            ' Area rows are added in the order the area query returned them. The summary rows
            ' below are added only after every area row.
            tablaFinal.Rows.Add(rowTablaFinal)
        Next
        valorExpoRiesgo = ""
        Dim j As Integer = 2
        Dim p As Integer = 0
        ' Each summary row fills only the category columns 2 to N+1. idArea, nombreArea and the
        ' three trailing columns stay DBNull. j is the column index and p the category row, so j
        ' is always p+2.
        Dim rowTotalExpoRiesgoPorCategoria As DataRow = tablaFinal.NewRow()
        For diferencilla = 2 To tablaFinal.Columns.Count - 4
            Dim idCategoriaDeTotalExpoRiego As Integer = dsCategoriasMonSeleccionadas.TblCategoriaBcp(p).idCategoriaBcp
            ' The per-category total comes from the area DAO, while the ponderación and ranking
            ' below come from the category DAO. Each is keyed by idCategoriaBcp and the monitoring
            ' id.
            valorExpoRiesgo = servDaoAreaMon.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAArea(idCategoriaDeTotalExpoRiego, Me.IdMonitoreoBcp)
            rowTotalExpoRiesgoPorCategoria.Item(j) = valorExpoRiesgo
            j = j + 1
            p = p + 1
        Next
        p = 0
        j = 2
        Dim rowPonderacionExpoRiesgoPorCategoria As DataRow = tablaFinal.NewRow()
        For diferencilla = 2 To tablaFinal.Columns.Count - 4
            Dim idCategoriaDeTotalExpoRiego As Integer = dsCategoriasMonSeleccionadas.TblCategoriaBcp(p).idCategoriaBcp
            valorExpoRiesgo = servDaoCategoriaMon.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAArea(idCategoriaDeTotalExpoRiego, Me.IdMonitoreoBcp)
            rowPonderacionExpoRiesgoPorCategoria.Item(j) = valorExpoRiesgo
            j = j + 1
            p = p + 1
        Next
        p = 0
        j = 2
        Dim rowRankingExpoRiesgoPorCategoria As DataRow = tablaFinal.NewRow()
        For diferencilla = 2 To tablaFinal.Columns.Count - 4
            Dim idCategoriaDeTotalExpoRiego As Integer = dsCategoriasMonSeleccionadas.TblCategoriaBcp(p).idCategoriaBcp
            valorExpoRiesgo = servDaoCategoriaMon.ObtenerRankingExpoRiesgoPorCategoriaAsociadaAArea(idCategoriaDeTotalExpoRiego, Me.IdMonitoreoBcp)
            rowRankingExpoRiesgoPorCategoria.Item(j) = valorExpoRiesgo
            j = j + 1
            p = p + 1
        Next
        ' The rows are appended in a fixed order, so they print after all areas as total, then
        ' ponderación, then ranking.
        tablaFinal.Rows.Add(rowTotalExpoRiesgoPorCategoria)
        tablaFinal.Rows.Add(rowPonderacionExpoRiesgoPorCategoria)
        tablaFinal.Rows.Add(rowRankingExpoRiesgoPorCategoria)

        ' In NeedDataSource the sender is the processing instance being rendered, so the data is
        ' bound to that instance rather than to the report definition.
        Dim report As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        ' Merge copies tablaFinal's columns and rows into the table named "Table", which matches
        ' the DataMember set next.
        tabla.Merge(tablaFinal)
        report.DataMember = "Table"
        report.DataSource = tabla

    End Sub

    ''' <summary>
    ''' Draws one bar per area, using the area ponderaciones returned for the current monitoring.
    ''' Each bar gets its own colour pair and an abbreviated, rotated axis label. The series and
    ''' axis items are cleared first so that each run starts empty.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Right
        Chart1.Legend.Visible = False

        Dim ChartSeries As New ChartSeries()
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        ChartSeries.Name = My.Resources.Idioma.TipoArea
        ChartSeries.Type = ChartSeriesType.Bar
        ChartSeries.Appearance.FillStyle.MainColor = Color.YellowGreen
        ChartSeries.Appearance.FillStyle.SecondColor = Color.Green
        ChartSeries.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
        ChartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' Setting LabelLocation to 0 selects the first value of the label location enumeration for
        ' the bar value labels.
        ChartSeries.Appearance.LabelAppearance.LabelLocation = 0

        Dim servDaoAreaMon As PlanContinuidadNegocio.IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
        Dim dsFactorExpoRiesgoDeAreas As DsAreaMonitoreoBcp = servDaoAreaMon.ConsultarFactorExpoDeAreas(Me.IdMonitoreoBcp)

        Dim i As Integer
        Dim nombreArea, PreArea As String
        Dim sep() As String
        For Each lineaAreaMon As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dsFactorExpoRiesgoDeAreas.TblAreaMonitoreoBcp
            ' Bars and axis labels are added in the same loop, so label k always belongs to bar k.
            ChartSeries.AddItem(CDbl(lineaAreaMon.ponderacionExpoRiesgo))
            nombreArea = ""
            PreArea = lineaAreaMon.nombreArea
            ' The label keeps only words longer than four characters among the first four split
            ' positions, each cut to four characters and preceded by a space. For example,
            ' "Gestion de Recursos Humanos" becomes " Gest Recu Huma". A name whose words all have
            ' four characters or fewer yields an empty label.
            sep = Split(PreArea, " ")
            For i = 0 To sep.Length - 1
                ' Repeated spaces produce empty tokens. They add nothing to the label but still
                ' use up one of the four positions checked by i < 4.
                If (sep(i) = "") Then
                ElseIf (i < 4) Then
                    If sep(i).Count > 4 Then
                        PreArea = sep(i).Remove(4)
                        nombreArea += " " + PreArea
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(nombreArea)
        Next

        ' Nine colour pairs are used in turn. When h passes 8 it wraps to 0, so the tenth bar
        ' reuses the first pair. Each item's own fill replaces the YellowGreen and Green set on
        ' the series.
        Dim h As Integer = 0
        Dim colorRelleno1() As Color = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, _
                                   Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim colorRelleno2() As Color = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, _
                           Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}
        For Each chartSeriesItem As Telerik.Reporting.Charting.ChartSeriesItem In ChartSeries.Items
            If (h > 8) Then
                h = 0
            End If
            chartSeriesItem.Appearance.FillStyle.MainColor = colorRelleno1(h)
            chartSeriesItem.Appearance.FillStyle.SecondColor = colorRelleno2(h)
            h = h + 1
        Next
        ' Turning off automatic positioning lets the fixed Y offset and the 290 degree rotation
        ' take effect, which keeps long labels from overlapping.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Left
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        ' With AutoScale off, the axis shows the items added in the loop instead of generated
        ' ticks.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True

        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(ChartSeries)

    End Sub

    ''' <summary>
    ''' Same procedure as Chart1_NeedDataSource, but with one bar per category. It reads
    ''' ponderaciones from ConsultarFactorExpoDeCategoriasPorArea, builds labels from
    ''' descripcionCategoria and uses a lighter nine-colour palette.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource

        Chart2.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Right
        Chart2.Legend.Visible = False

        Dim ChartSeries As New ChartSeries()
        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()

        ChartSeries.Name = My.Resources.Idioma.TipoArea
        ChartSeries.Type = ChartSeriesType.Bar
        ChartSeries.Appearance.FillStyle.MainColor = Color.YellowGreen
        ChartSeries.Appearance.FillStyle.SecondColor = Color.Green
        ChartSeries.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
        ChartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ChartSeries.Appearance.LabelAppearance.LabelLocation = 0

        Dim servDaoAreaMon As PlanContinuidadNegocio.IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
        Dim dsFactorExpoRiesgoDeCategoriasPorArea As DsCategoriaMonitoreoBcp = servDaoAreaMon.ConsultarFactorExpoDeCategoriasPorArea(Me.IdMonitoreoBcp)

        Dim i As Integer
        Dim nombreCategoria, PreCategoria As String
        Dim sep() As String
        For Each lineaCategoriaMon As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsFactorExpoRiesgoDeCategoriasPorArea.TblCategoriaMonitoreoBcp
            ChartSeries.AddItem(CDbl(lineaCategoriaMon.ponderacionExpoRiesgo))
            nombreCategoria = ""
            PreCategoria = lineaCategoriaMon.descripcionCategoria
            ' Uses the same abbreviation rule as the area chart. For example, "Riesgo Operativo
            ' Externo" becomes " Ries Oper Exte".
            sep = Split(PreCategoria, " ")
            For i = 0 To sep.Length - 1
                If (sep(i) = "") Then
                ElseIf (i < 4) Then
                    If sep(i).Count > 4 Then
                        PreCategoria = sep(i).Remove(4)
                        nombreCategoria += " " + PreCategoria
                    End If
                End If
            Next
            Chart2.PlotArea.XAxis.AddItem(nombreCategoria)
        Next

        ' The palette wraps after nine items in the same way as in Chart1.
        Dim h As Integer = 0
        Dim colorRelleno1() As Color = {Color.PaleGreen, Color.LightBlue, Color.LightYellow, Color.Honeydew, Color.Plum, _
                                       Color.Lavender, Color.Beige, Color.GhostWhite, Color.SeaGreen}
        Dim colorRelleno2() As Color = {Color.MediumSeaGreen, Color.DodgerBlue, Color.Yellow, Color.DarkSeaGreen, Color.Orchid, _
                               Color.Gray, Color.Khaki, Color.CadetBlue, Color.LightSeaGreen}
        For Each chartSeriesItem As Telerik.Reporting.Charting.ChartSeriesItem In ChartSeries.Items
            If (h > 8) Then
                h = 0
            End If
            chartSeriesItem.Appearance.FillStyle.MainColor = colorRelleno1(h)
            chartSeriesItem.Appearance.FillStyle.SecondColor = colorRelleno2(h)
            h = h + 1
        Next
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Left
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = ChartAxisVisibility.True

        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart2.Series.Add(ChartSeries)

    End Sub

    ''' <summary>
    ''' Reads the licensed company through a DaoEmpresa created directly. It takes nombreEmpresa
    ''' from the first row of the first returned table, so at least one row must exist.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As DaoEmpresa = New DaoEmpresa()
        Dim ds As System.Data.DataSet = dao.LicenciaAdquirida(IdEmpresa)
        ' The result is a fixed brand prefix, then the localized Licencia caption, a space and the
        ' company name.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
