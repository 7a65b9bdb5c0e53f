Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatosImpl.RERO
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Grid report with one row per agent and one column per risk category. The category columns are
''' built at run time in NeedDataSource.
''' </summary>
Public Class ReporteMatrizCategoriasVsAgentes
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' The section and text box fields are created and placed in InitializeComponent.
    ''' NeedDataSource later appends generated boxes to ReportHeaderSection1 and DetailSection1 and
    ''' sets txtPeriodo and picLogo.
    ''' </summary>
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
    Friend WithEvents picLogo As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox21 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox18 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents txtPeriodo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox

    ''' <summary>
    ''' Backing field for IdEmpresa. NeedDataSource passes it to every query, so it stays 0 unless
    ''' the property is set before the report is processed.
    ''' </summary>
    Private _idEmpresa As Integer

    '''<summary>
    '''Required method for telerik Reporting designer support
    '''- do not modify the following code
    '''</summary>
    Private Sub InitializeComponent()
        Dim ReportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.TextBox10 = New Telerik.Reporting.TextBox()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox29 = New Telerik.Reporting.TextBox()
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
        Me.TextBox7 = New Telerik.Reporting.TextBox()
        Me.TextBox3 = New Telerik.Reporting.TextBox()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.picLogo = New Telerik.Reporting.PictureBox()
        Me.TextBox21 = New Telerik.Reporting.TextBox()
        Me.TextBox18 = New Telerik.Reporting.TextBox()
        Me.TextBox2 = New Telerik.Reporting.TextBox()
        Me.TextBox4 = New Telerik.Reporting.TextBox()
        Me.txtPeriodo = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        Me.PageHeaderSection1.Style.Visible = False
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox10})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox10
        '
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Value = "=Fields.idAgente + "" "" + Fields.nombreAgente"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.7998003363609314R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox29})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(21.44920539855957R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.487201690673828R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7997004389762878R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.pageInfoTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
        '
        'TextBox29
        '
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(21.449005126953125R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7998003363609314R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox29.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox29.Value = "=Licencia(Parameters.IdEmpresa)"
        '
        'ReportHeaderSection1
        '
        Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(5.278078079223633R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox7, Me.TextBox3, Me.txtTitulo, Me.picLogo, Me.TextBox21, Me.TextBox18, Me.TextBox2, Me.TextBox4, Me.txtPeriodo, Me.TextBox1})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        Me.ReportHeaderSection1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.ReportHeaderSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        Me.ReportHeaderSection1.Style.BorderWidth.Bottom = New Telerik.Reporting.Drawing.Unit(1.0R, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'TextBox7
        '
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.578078031539917R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.7000000476837158R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.990874241339043E-05R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.6997997760772705R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8677249550819397R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Style.Font.Bold = True
        Me.TextBox3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox3.Value = "=NombreEmpresa() + "":"""
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.874937891960144R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(24.9364070892334R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.1638506650924683R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Bold = True
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTitulo.Value = "=ReporteMatrizCategoriasVsAgentes()"
        '
        'picLogo
        '
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8747376203536987R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.picLogo.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.Stretch
        '
        'TextBox21
        '
        Me.TextBox21.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.0389888286590576R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.9998998641967773R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox21.Style.Font.Bold = True
        Me.TextBox21.Value = "=Periodo() + "": """
        '
        'TextBox18
        '
        Me.TextBox18.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8680247068405151R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.6997997760772705R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox18.Style.Font.Bold = True
        Me.TextBox18.Value = "=Modulo() + "": """
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700200080871582R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.990874241339043E-05R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(19.236207962036133R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8677249550819397R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox2.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700199127197266R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8680247068405151R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(19.236207962036133R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Value = "=modRero()"
        '
        'txtPeriodo
        '
        Me.txtPeriodo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.000200271606445R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.0389888286590576R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtPeriodo.Name = "txtPeriodo"
        Me.txtPeriodo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(8.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388888120651245R, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.4071130752563477R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.6997997760772705R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.4676247835159302R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.StyleName = "PageInfo"
        Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
        '
        'ReporteMatrizCategoriasVsAgentes
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1})
        Me.PageSettings.Landscape = True
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(1.5R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(1.5R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        ReportParameter1.Name = "IdEmpresa"
        ReportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(ReportParameter1)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(24.936508178710938R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' InitializeComponent runs first so that the sections and the IdEmpresa parameter exist before
    ''' any caller sets IdEmpresa or the report is processed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' With no data source, Telerik raises NeedDataSource, which builds the table and the
        ' category columns.
        Me.DataSource = Nothing
    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Sets the IdEmpresa report parameter before storing the id. The header and footer
            ' expressions read Parameters.IdEmpresa, not this property.
            Me.InicializarEmpresa(value)
            ' The field is stored after the parameter, so both hold the same id once the setter
            ' returns.
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Int32)
        ' Relies on the parameter declared under the name "IdEmpresa" in InitializeComponent, so
        ' the name here and in the designer code must stay the same.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Reads the first company row, so it throws if the id loads no company.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Int32)
        ' Evaluated from TextBox2's expression each time the report header renders, so it makes
        ' its own service call instead of reusing data loaded in NeedDataSource.
        Dim serviceConfig As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmp As DsEmpresa
        dsEmp = serviceConfig.CargarEmpresa(IdEmpresa)
        Return dsEmp.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' The Public Shared functions of this class are called by name from the text box expressions,
    ''' so renaming one breaks its expression.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Periodo() As String
        Return My.Resources.Idioma.Periodo
    End Function
    Public Shared Function Modulo() As String
        Return My.Resources.Idioma.Modulo
    End Function

    Public Shared Function modRero() As String
        Return My.Resources.Idioma.modRero
    End Function

    Public Shared Function ReporteMatrizCategoriasVsAgentes() As String
        Return My.Resources.Idioma.MatrizCategoriasVsAgentes
    End Function

    ''' <summary>
    ''' Builds the data at render time. It creates a pivot table with one row per agent and one text
    ''' column per risk category, adds header and detail text boxes for each category, and runs one
    ''' service query per agent and category to fill the cells. Last, it binds the table and sets
    ''' the period text and the logo.
    ''' </summary>
    Private Sub ReporteMatrizCategoriasVsAgentes_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim service As IRero
        service = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim ds As DsCategoriaRiesgo = service.ConsultarCategoriasAsociadasAEventosDeEmpresa(Me.IdEmpresa)
        Dim dsAgentes As DsAgenteGenerador = service.ConsultarAgentesAsociadosAEventosDeEmpresa(Me.IdEmpresa)
        Dim processingReport As Telerik.Reporting.Processing.Report
        Dim table As New DataTable
        Dim intType As Type = System.Type.GetType("System.Int32")
        Dim stringType As Type = System.Type.GetType("System.String")
        ' Columns 0 and 1 are the agent id and name. TextBox10 in the detail section reads them by
        ' these names, and the cell loop below starts at index 2 because of them.
        table.Columns.Add("idAgente", intType)
        table.Columns.Add("nombreAgente", stringType)

        ' Counts the category text boxes created in this run and gives each one its x position and
        ' name suffix.
        Dim columnIndex As Integer = 0
        For Each rowCategoria As DsCategoriaRiesgo.TblCategoriaRiesgoRow In ds.TblCategoriaRiesgo
            ' The name "categoria" plus the id must match the "=Fields.categoria" expression set
            ' for the cell below.
            table.Columns.Add("categoria" & rowCategoria.idCategoriaRiesgo, stringType)

            ' Text boxes added by an earlier run of this event on the same definition are kept.
            ' columnIndex only advances when new boxes are created.
            If Me.ReportHeaderSection1.Items.ContainsKey("txtNombreCategoria" & columnIndex) Then

            Else
                ' Header label for the category. It shares its x position and 4 cm width with the
                ' detail cell created below, so the label sits above its column.
                Dim txtNombreCategoria As New TextBox()
                Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtNombreCategoria})
                ' Column x = 4 + 4 * columnIndex cm, after the 4 cm agent column. For example,
                ' index 2 starts at 12 cm.
                txtNombreCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4 + 4 * columnIndex, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.578078031539917R, Telerik.Reporting.Drawing.UnitType.Cm))
                txtNombreCategoria.Name = "txtNombreCategoria" & columnIndex
                txtNombreCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.7000000476837158R, Telerik.Reporting.Drawing.UnitType.Cm))
                ' When the definition has no generated boxes yet, columnIndex equals the loop
                ' position, so this index reads the same row as rowCategoria.
                txtNombreCategoria.Value = ds.TblCategoriaRiesgo(columnIndex).descripcionCategoria
                txtNombreCategoria.Style.Font.Bold = True
                txtNombreCategoria.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left


                ' Detail cell bound by expression to the generated column. Its y is 0, so each
                ' agent row shows its cells level with the agent name.
                Dim txtCategoria As New TextBox()
                Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtCategoria})
                txtCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4 + 4 * columnIndex, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
                txtCategoria.Name = "txtCategoria" & columnIndex
                txtCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
                txtCategoria.Value = "=Fields.categoria" & rowCategoria.idCategoriaRiesgo
                ' The solid border on every side draws the grid lines of the matrix.
                txtCategoria.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid

                columnIndex = columnIndex + 1
            End If
        Next
        'recorrer los agentes para luego iterar las categorias asociadas al agente y normalizar su moneda a cantidad.
        For Each rowAgente As DsAgenteGenerador.TblAgenteGeneradorRow In dsAgentes.TblAgenteGenerador
            ' One table row per agent, in the order the service returns them.
            Dim newRow As DataRow = table.NewRow()
            newRow.Item("idAgente") = rowAgente.idAgente
            newRow.Item("nombreAgente") = rowAgente.nombreAgente
            Dim totalRow As Decimal = 0

            ' Columns 0 and 1 are idAgente and nombreAgente. Column k is category k - 2, so
            ' category columns must keep the order of ds.TblCategoriaRiesgo.
            For columnIndex = 2 To table.Columns.Count - 1
                ' newRow(0) is the idAgente set above.
                Dim eventos As DsEventoOperativo = service.ConsultarValorMonedaLegalEnCategoriaAndAgente(CInt(newRow(0)), ds.TblCategoriaRiesgo.Item(columnIndex - 2).idCategoriaRiesgo)
                Dim valor As String = ""
                For Each ev As DsEventoOperativo.TblEventoOperativoRow In eventos.TblEventoOperativo
                    ' The cell keeps only the last event's value, or "" when there are no events.
                    ' Convert.ToDecimal throws on a non-numeric value.
                    valor = ev.valorTotalML
                    totalRow = totalRow + Convert.ToDecimal(valor)
                Next
                ' Each pair of agent and category costs one service call. For example, 5 agents
                ' and 3 categories give 15 calls to ConsultarValorMonedaLegalEnCategoriaAndAgente.
                newRow.Item(table.Columns(columnIndex)) = valor
            Next
            table.Rows.Add(newRow)

        Next
        ' sender is the processing instance, so the data goes to it, not to this definition.
        processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim newT As New DataTable("Table")
        ' Merging into a table named "Table" makes DataMember "Table" resolve.
        newT.Merge(table)
        processingReport.DataMember = "Table"
        processingReport.DataSource = newT
        ' The reporting period comes from a data-access object rather than the service locator,
        ' using the same company id as the queries above.
        Dim dao As New DaoCategoriaRiesgoRERO
        Dim dsp As DataSet = dao.PeriodoRERO(Me.IdEmpresa)
        ' Column 0 of the first period row is the start and column 1 the end. The call throws if
        ' no row is returned.
        Me.txtPeriodo.Value = My.Resources.Idioma.de & " " & FormatDateTime(dsp.Tables(0).Rows(0).Item(0), DateFormat.ShortDate) & " " & My.Resources.Idioma.a & " " _
                    & FormatDateTime(dsp.Tables(0).Rows(0).Item(1), DateFormat.ShortDate)
        Dim configService As IConfiguracionEmpresa
        configService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsDatosEmpresa As DsEmpresa
        ' A second company load, for the logo. Like NombreEmpresaActual, it reads the first row
        ' and throws when the id loads no company.
        dsDatosEmpresa = configService.CargarEmpresa(Me.IdEmpresa)
        Me.picLogo.Value = dsDatosEmpresa.tblEmpresa(0).logo
    End Sub
    ''' <summary>
    ''' Called from TextBox29's footer expression with Parameters.IdEmpresa, so the parameter, not
    ''' the field, decides the company named in the licence line.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Int32) As String
        Dim serviceConfig As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        ' The licence text takes nombreEmpresa from the first row of LicenciaAdquirida.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
