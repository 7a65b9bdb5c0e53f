' Builds a company's matrix report with one row per organizational area and one column per risk
' category, each cell holding a legal-currency event value. IdEmpresa must be set before
' processing, because both the report parameter and every query in the NeedDataSource handler read
' it. That handler fetches categories and areas and adds a header text box and a bound detail text
' box per category. It then fills an in-memory table with one column per category, named
' "categoria" plus the category id, and hands it to the processing report together with the period
' text and the logo. Shared helpers return localized captions, the company name and a license
' line.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting.Charting.Styling
Imports Com.Alvozo.LogicaNegocio '----------------
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.RERO
Imports Com.Alvozo.AccesoDatos.RERO

Partial Public Class ReporteMatrizCategoriasVsAreas
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Backing field for IdEmpresa; the data handler passes it to every service and DAO call.
    ''' </summary>
    Private _idEmpresa As Integer

    Public Sub New()
        InitializeComponent()
        ' Leaves the report without data, so rows are supplied by the NeedDataSource handler at
        ' processing time.
        Me.DataSource = Nothing
    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' Writes the id into the "IdEmpresa" report parameter before storing it, so the
            ' parameter and the field hold the same company.
            Me.InicializarEmpresa(Value)
            Me._idEmpresa = Value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Returns the name from the first company row; an empty result would throw at Item(0).
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim confEmp As IConfiguracionEmpresa = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa
        ds = confEmp.CargarEmpresa(IdEmpresa)

        'Obtener los datos de la empresa
        Return ds.tblEmpresa.Item(0).nombreEmpresa

    End Function

    ''' <summary>
    ''' Each of these shared functions only returns a string from the Idioma resources, so captions
    ''' follow the resource culture.
    ''' </summary>
    Public Shared Function Periodo() As String
        Return My.Resources.Idioma.Periodo
    End Function

    Public Shared Function Modulo() As String
        Return My.Resources.Idioma.Modulo
    End Function

    Public Shared Function modRero() As String
        Return My.Resources.Idioma.modRero
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function ReporteMatrizCategoriasVsAreas() As String
        Return My.Resources.Idioma.MatrizCategoriasVsAreas
    End Function

    Private Sub ReporteMatrizCategoriasVsAreas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim confEmp As IConfiguracionEmpresa
        Dim daoCategoria As DaoCategoriaRiesgoRERO
        Dim dsAreas As DsAreaOrganizacional
        Dim dsCategorias As DsCategoriaRiesgo
        Dim dsPeriodo As DataSet
        Dim tabla As DataTable
        Dim dsEmp As DsEmpresa
        Dim i As Integer
        Dim rero As IRero = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        dsCategorias = rero.ConsultarCategoriasAsociadasAEventosDeEmpresa(IdEmpresa)
        dsAreas = rero.ConsultarAreasAsociadasAEventosDeEmpresa(IdEmpresa)
        Dim reporte As Telerik.Reporting.Processing.Report
        ' Columns 0 and 1 hold the area id and name; each later column is one category, added in
        ' the same order as the dsCategorias rows.
        Dim dtMatriz As New DataTable
        Dim tipoEntero As Type = Type.GetType("System.Int32")
        Dim tipoCadena As Type = Type.GetType("System.String")
        dtMatriz.Columns.Add("idArea", tipoEntero)
        dtMatriz.Columns.Add("nombreArea", tipoCadena)
        i = 0
        Dim total As Decimal
        Dim dsEventos As DsEventoOperativo
        Dim valor As String
        Dim categoria As DsCategoriaRiesgo.TblCategoriaRiesgoRow
        Dim txtCategoria, txtNombreCategoria As Telerik.Reporting.TextBox
        Dim fila As DataRow
        Dim area As DsAreaOrganizacional.TblAreaOrganizacionalRow
        Dim evento As DsEventoOperativo.TblEventoOperativoRow

        ' i counts the text boxes added, so category i sits at x = 4 + 4·i cm with a 4 cm width;
        ' e.g. the third category (i = 2) starts at 12 cm.
        For Each categoria In dsCategorias.TblCategoriaRiesgo
            dtMatriz.Columns.Add("categoria" & categoria.idCategoriaRiesgo, tipoCadena)
            ' Text boxes are created only when one with that name is missing, and i advances only
            ' when they are created.
            If Me.ReportHeaderSection1.Items.ContainsKey("txtNombreCategoria" & i) Then
            Else
                txtNombreCategoria = New Telerik.Reporting.TextBox
                Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtNombreCategoria})
                txtNombreCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4 + 4 * i, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.618084192276001R, Telerik.Reporting.Drawing.UnitType.Cm))
                txtNombreCategoria.Name = "txtNombreCategoria" & i
                txtNombreCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.7000000476837158R, Telerik.Reporting.Drawing.UnitType.Cm))
                txtNombreCategoria.Value = dsCategorias.TblCategoriaRiesgo(i).descripcionCategoria
                txtNombreCategoria.Style.Font.Bold = True
                txtNombreCategoria.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center

                txtCategoria = New Telerik.Reporting.TextBox
                Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtCategoria})
                txtCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4 + 4 * i, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
                txtCategoria.Name = "txtCategoria" & i
                txtCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
                ' Binds the detail cell to this category's matrix column, e.g.
                ' "=Fields.categoria7" for category id 7.
                txtCategoria.Value = "=Fields.categoria" & categoria.idCategoriaRiesgo
                txtCategoria.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.None
                i = i + 1
            End If
        Next

        For Each area In dsAreas.TblAreaOrganizacional
            fila = dtMatriz.NewRow()
            fila("idArea") = area.idArea
            fila("nombreArea") = area.nombreArea
            total = 0
            ' Column i maps to category row i - 2 because the first two columns are area id and
            ' name; with three categories, i runs from 2 to 4.
            For i = 2 To dtMatriz.Columns.Count - 1
                dsEventos = rero.ConsultarValorMonedaLegalEnCategoriaAndArea(CInt(fila(0)), dsCategorias.TblCategoriaRiesgo(i - 2).idCategoriaRiesgo)
                valor = ""
                ' The cell keeps the value of the last event returned and stays an empty string
                ' when there is none, while total adds every event's valorTotalML across all
                ' categories of this area.
                For Each evento In dsEventos.TblEventoOperativo
                    valor = CStr(evento.valorTotalML)
                    total = total + Convert.ToDecimal(valor)
                Next
                fila(dtMatriz.Columns(i)) = valor
            Next
            dtMatriz.Rows.Add(fila)
        Next

        ' The data is attached to the processing instance passed as sender.
        reporte = CType(sender, Telerik.Reporting.Processing.Report)
        tabla = New DataTable("Table")
        ' Merging copies the matrix into a table named "Table", which DataMember then selects.
        tabla.Merge(dtMatriz)
        reporte.DataMember = "Table"
        reporte.DataSource = tabla

        daoCategoria = New DaoCategoriaRiesgoRERO
        dsPeriodo = daoCategoria.PeriodoRERO(IdEmpresa)
        ' Expects the first row of the first table to hold the period start and end dates in
        ' columns 0 and 1, printed in short date format between the localized words "de" and "a".
        Me.txtPeriodo.Value = My.Resources.Idioma.de & " " & FormatDateTime(CDate(dsPeriodo.Tables(0).Rows(0)(0)), DateFormat.ShortDate) & " " & My.Resources.Idioma.a & " " & FormatDateTime(CDate(dsPeriodo.Tables(0).Rows(0)(1)), DateFormat.ShortDate)

        confEmp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsEmp = confEmp.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first company row.
        Me.picLogo.Value = dsEmp.tblEmpresa(0).logo
    End Sub

    ''' <summary>
    ''' Builds the license caption from a fixed product prefix, the localized Licencia word and the
    ''' nombreEmpresa column of the first row returned by LicenciaAdquirida.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim confEmp As IConfiguracionEmpresa = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmp As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = daoEmp.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
