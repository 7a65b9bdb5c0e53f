' Builds a Telerik report laid out as a grid, with one row for each operating line and one column
' for each risk category linked to the company's events. Each cell is filled with a legal-currency
' value fetched for that line and category. IdEmpresa must be set first, because the
' NeedDataSource handler reads it to query categories, lines, cell values, period dates and the
' logo. Header and detail text boxes are created at run time, one pair per category, and shared
' functions supply localized captions, the company name and license text for report expressions.
Imports Com.Alvozo.LogicaNegocio
Partial Public Class ReporteMatrizCategoriasVsLineas
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field is stored, so once the setter
            ' returns both hold the same company id.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The report definition must declare a parameter named IdEmpresa, since the indexer looks
        ' it up by that name.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

#Region "Funciones comunes de los reportes"

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' The company is loaded through the service locator on every call, and the name comes from
        ' the first company row, so an id with no row fails here.
        Dim configuracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Return configuracionEmpresa.CargarEmpresa(IdEmpresa).tblEmpresa(0).nombreEmpresa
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

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function ReporteMatrizCategoriasVsLineas() As String
        Return My.Resources.Idioma.MatrizCategoriasVsLineas
    End Function

#End Region

    Public Sub New()
        InitializeComponent()
        ' The data source is cleared so that NeedDataSource is raised and the table built in that
        ' handler supplies the data.
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' The table gets two fixed columns plus one string column per category, named "categoria" plus
    ''' the category id. For example, id 7 yields column categoria7, which the matching detail box
    ''' binds as =Fields.categoria7.
    ''' </summary>
    Private Sub ReporteMatrizCategoriasVsLineas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim rero As LogicaNegocio.RERO.IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsCategorias As DsCategoriaRiesgo = rero.ConsultarCategoriasAsociadasAEventosDeEmpresa(Me.IdEmpresa)
        Dim dsLineas As DsLineaOperativa = rero.ConsultarLineasAsociadosAEventosDeEmpresa(Me.IdEmpresa)

        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dt As New DataTable()
        Dim tipoEntero = Type.GetType("System.Int32")
        Dim tipoCadena = Type.GetType("System.String")

        dt.Columns.Add("idLineaOperativa", tipoEntero)
        dt.Columns.Add("nombreLinea", tipoCadena)

        ' j counts the text box pairs created in this pass and sets their offset as 4 + 4*j cm, so
        ' j=0 starts at 4 cm and j=2 at 12 cm, leaving the first 4 cm free for the line name.
        Dim j = 0
        For Each categoria As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsCategorias.TblCategoriaRiesgo
            dt.Columns.Add("categoria" & categoria.idCategoriaRiesgo, tipoCadena)

            ' Encabezado de la tabla
            If (Me.ReportHeaderSection1.Items.ContainsKey("txtNombreCategoria" & j)) Then
                ' Si el txtNombreCategoria ya existe, no se crea el text para el encabezado y detalle
            Else
                ' This branch runs only when no header box with index j exists yet, and j advances
                ' only here, so sections that already hold the boxes get none added.
                Dim textBoxCategoria As New Telerik.Reporting.TextBox()
                Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {textBoxCategoria})
                textBoxCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4 + (4 * j), Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.4357497692108154, Telerik.Reporting.Drawing.UnitType.Cm))
                textBoxCategoria.Name = "txtNombreCategoria" & j
                textBoxCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.0R, Telerik.Reporting.Drawing.UnitType.Cm), Telerik.Reporting.Drawing.Unit.Cm(1.7000000476837158R))
                ' The caption is read by position j, not from the loop row, and it matches the
                ' loop row only while boxes are created in step with it.
                textBoxCategoria.Value = dsCategorias.TblCategoriaRiesgo(j).descripcionCategoria
                textBoxCategoria.Style.Font.Bold = True
                textBoxCategoria.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center

                ' Columnas de categorias
                Dim textBoxCelda As New Telerik.Reporting.TextBox()
                Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {textBoxCelda})
                ' Each cell sits at the top of the detail section, directly under its 4 cm wide
                ' header box.
                textBoxCelda.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4 + (4 * j), Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
                textBoxCelda.Name = "txtCategoria" & j
                textBoxCelda.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.0R, Telerik.Reporting.Drawing.UnitType.Cm), Telerik.Reporting.Drawing.Unit.Cm(0.5999998450279236R))
                textBoxCelda.Value = "=Fields.categoria" & categoria.idCategoriaRiesgo
                textBoxCelda.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid

                j = j + 1
            End If
        Next

        For Each linea As DsLineaOperativa.TblLineaOperativaRow In dsLineas.TblLineaOperativa

            Dim registro = dt.NewRow
            registro("idLineaOperativa") = linea.idLineaOperativa
            registro("nombreLinea") = linea.nombreLinea
            Dim valorTotal As Decimal = 0
            ' Obtenemos los eventos asociados a la celda
            For j = 2 To dt.Columns.Count - 1
                ' Column j maps to category row j-2, following the order in which columns were
                ' added, and registro(0) is the line id.
                Dim dsEventos = rero.ConsultarValorMonedaLegalEnCategoriaAndLinea(CInt(registro(0)), dsCategorias.TblCategoriaRiesgo(j - 2).idCategoriaRiesgo)
                Dim resultado As String = ""

                For Each evento As DsEventoOperativo.TblEventoOperativoRow In dsEventos.TblEventoOperativo
                    ' Each event overwrites resultado, so the cell shows the last event's
                    ' valorTotalML, or an empty string when there are none; every value is also
                    ' added to valorTotal.
                    resultado = evento.valorTotalML
                    valorTotal += Convert.ToDecimal(resultado)
                Next

                registro(dt.Columns(j)) = resultado
            Next
            dt.Rows.Add(registro)
        Next

        ' Processing binds to the member named "Table", so the rows are merged into a DataTable
        ' carrying that name.
        processingReport.DataMember = "Table"
        Dim table = New DataTable("Table")
        table.Merge(dt)
        processingReport.DataSource = table

        Dim daoCategoriaRiesgoRERO = New AccesoDatosImpl.RERO.DaoCategoriaRiesgoRERO()
        Dim fechasPeriodo As DataSet = daoCategoriaRiesgoRERO.PeriodoRERO(Me.IdEmpresa)
        ' The text reads "de <start> a <end>" in short date format, taken from the first two
        ' columns of the first period row.
        txtPeriodo.Value = (My.Resources.Idioma.de & " ") & FormatDateTime(fechasPeriodo.Tables(0).Rows(0)(0), DateFormat.ShortDate) & " " & My.Resources.Idioma.a & " " &
                            FormatDateTime(fechasPeriodo.Tables(0).Rows(0)(1), DateFormat.ShortDate)

        'Sección del logo 
        Dim configuracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        Dim dsEmpresa As LogicaNegocio.DsEmpresa

        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsEmpresa = configuracionEmpresa.CargarEmpresa(Me.IdEmpresa)
        ' The logo is taken from the first company row, the same lookup that NombreEmpresaActual
        ' uses.
        Me.picLogo.Value = dsEmpresa.tblEmpresa(0).logo

    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim dsLicencia As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The license caption joins the localized license word with nombreEmpresa from the first
        ' row of the acquired-license result.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
