' Builds, for one company, a report that crosses requirements with the risk categories chosen for
' it, with one weight column per category. Setting IdEmpresa copies the id into the report
' parameter and stores it. The NeedDataSource handler then reads IdEmpresa, fetches categories and
' requirements through the service locator, adds one header and one detail text box per category,
' and binds a DataTable with one row per requirement. IdEmpresa must therefore be set before the
' report is processed. Shared functions return localized resource strings and a company name
' looked up by id.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Partial Public Class ReporteRelacionCategoriaRequerimiento
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        'Use empty data source to pass custom report data
        'This will require manually mapping each report 
        'field to the custom data source fields        
        Me.DataSource = Nothing
    End Sub
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field is stored, so the report definition
            ' must declare a parameter named "IdEmpresa".
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As Object
        Dim configEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first company row is read, so an id with no matching row fails here instead of
        ' returning an empty name.
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function i() As String
        Return My.Resources.Idioma.ReporteRelacionCategoriaRequerimiento
    End Function

    Private Sub ReporteRelacionCategoriaRequerimiento_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim BcpNegocio As BCP.IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsCategorias As DsCategoriaBcp = BcpNegocio.ConsultarCategoriasDeRiesgoSeleccionadasParaBcp(IdEmpresa)
        Dim dsRequerimientos As DsRequerimientoBcp = BcpNegocio.ConsultarRequerimientosAVerificarPorEmpresa(IdEmpresa)
        'Creando tabla para el reporte:
        Dim tblRelacion As New System.Data.DataTable
        Dim typeID As System.Type = System.Type.GetType("System.Int32")
        Dim typeNombre As System.Type = System.Type.GetType("System.String")
        tblRelacion.Columns.Add("idRequerimientoBcp", typeID)
        tblRelacion.Columns.Add("descripcionRequerimiento", typeNombre)
        Dim contador As Integer = 0
        ' This runs before the loop below adds boxes whose names use these same prefixes followed
        ' by a counter.
        ItemsDinamicos.Quitar(Me.ReportHeaderSection1, "txtNombreCategoria")
        ItemsDinamicos.Quitar(Me.DetailSection1, "txtCategoria")

        Dim strPesoCategoria As String

        ' Categories are added as columns in this loop's order, and the filling loop below depends
        ' on that order.
        For Each catBcp As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp
            tblRelacion.Columns.Add("categoria" & catBcp.idCategoriaBcp, typeNombre)
            Dim txtCat As New Telerik.Reporting.TextBox
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtCat})
            ' Each category gets a 2.2327 cm wide slot starting at 6.9076 cm. For example, the
            ' third category (contador 2) starts at 6.4076 + 2 × 2.2327 + 0.5 = 11.3730 cm.
            txtCat.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.407607078552246R + (2.232703685760498R * contador) + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.8095238208770752R, Telerik.Reporting.Drawing.UnitType.Cm))
            txtCat.Name = "txtNombreCategoria" & contador
            txtCat.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.232703685760498R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.599999845027924R, Telerik.Reporting.Drawing.UnitType.Cm))
            ' Here contador equals catBcp's position in the table, so this reads the same row as
            ' catBcp.
            txtCat.Value = dsCategorias.TblCategoriaBcp(contador).descripcionCategoria
            txtCat.Style.Font.Bold = True
            Dim txtPeso As New Telerik.Reporting.TextBox
            Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtPeso})
            txtPeso.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.407607078552246R + (2.232703685760498R * contador) + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.053110275417566299R, Telerik.Reporting.Drawing.UnitType.Cm))
            txtPeso.Name = "txtCategoria" & contador
            txtPeso.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.232703685760498R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.599999845027924R, Telerik.Reporting.Drawing.UnitType.Cm))
            ' This expression must match the column name created above ("categoria" plus the id),
            ' or the cell shows nothing.
            txtPeso.Value = "=Fields.categoria" & catBcp.idCategoriaBcp
            txtPeso.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
            contador += 1
        Next
        Dim row As System.Data.DataRow
        Dim dsRelacion As DsRequerimientoCategoria
        For Each reqBcp As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimientos.TblRequerimientoBcp
            row = tblRelacion.NewRow
            row("idRequerimientoBcp") = reqBcp.idRequerimientoBcp
            row("descripcionRequerimiento") = reqBcp.descripcionRequerimiento

            ' Columns 0 and 1 are the fixed id and description, so column c maps to category c −
            ' 2. With three categories, c runs from 2 to 4. With no categories, the loop does not
            ' run.
            For contador = 2 To tblRelacion.Columns.Count - 1
                ' One service call is made per requirement per category, and row.Item(0) holds the
                ' requirement id set just above.
                dsRelacion = BcpNegocio.ConsultarPesoCategoriaPorIdCategoriaBcpAndIdRequerimientoBCP(CInt(row.Item(0)), dsCategorias.TblCategoriaBcp(contador - 2).idCategoriaBcp)
                strPesoCategoria = ""
                ' If several rows come back, the last weight wins. If none come back, the cell
                ' keeps the empty string.
                For Each relacion As DsRequerimientoCategoria.TblRequerimientoCategoriaRow In dsRelacion.TblRequerimientoCategoria
                    strPesoCategoria = relacion.pesoCategoria
                Next
                row.Item(tblRelacion.Columns(contador)) = strPesoCategoria
            Next
            tblRelacion.Rows.Add(row)
        Next
        ' Merging copies the rows into a table named "Table", which is the name the DataMember
        ' assignment below refers to.
        Dim tbl As New System.Data.DataTable("Table")
        tbl.Merge(tblRelacion)
        ' The data is bound on the processing instance passed as sender, not on this definition
        ' object.
        CType(sender, Telerik.Reporting.Processing.Report).DataMember = "Table"
        CType(sender, Telerik.Reporting.Processing.Report).DataSource = tbl
    End Sub

End Class
