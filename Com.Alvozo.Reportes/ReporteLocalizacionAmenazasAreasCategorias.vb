Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
''' <summary>
''' Landscape Letter report with one row per area and one column per critical category of the study;
''' the category columns are built at run time in NeedDataSource.
''' </summary>
Public Class ReporteLocalizacionAmenazasAreasCategorias
    Inherits Telerik.Reporting.Report
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
    Friend WithEvents picLogo As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Backing field for IdEmpresa. It is set only through the property, which also copies the
    ''' value into the IdEmpresa report parameter. NeedDataSource reads it to load the company logo.
    ''' </summary>
    Private _idEmpresa As Integer
    ''' <summary>
    ''' Backing field for IdEstudio. NeedDataSource reads it to pick the categories and areas, so it
    ''' should be set before the report is processed. Otherwise it stays 0.
    ''' </summary>
    Private _idEstudio As Integer

    Private Sub InitializeComponent()
        Dim ReportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim ReportParameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Me.DetailSection1 = New Telerik.Reporting.DetailSection
        Me.TextBox10 = New Telerik.Reporting.TextBox
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox
        Me.TextBox29 = New Telerik.Reporting.TextBox
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection
        Me.TextBox4 = New Telerik.Reporting.TextBox
        Me.txtTitulo = New Telerik.Reporting.TextBox
        Me.TextBox3 = New Telerik.Reporting.TextBox
        Me.TextBox1 = New Telerik.Reporting.TextBox
        Me.TextBox7 = New Telerik.Reporting.TextBox
        Me.picLogo = New Telerik.Reporting.PictureBox
        Me.TextBox2 = New Telerik.Reporting.TextBox
        Me.TextBox5 = New Telerik.Reporting.TextBox
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox10})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox10
        '
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.799999713897705, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Value = "=Fields.idArea + "" "" + Fields.nombreArea"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6999998092651367, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox29})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(21.849308013916016, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.02655513770878315, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.087099313735962, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6733443140983582, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.pageInfoTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "=Pagina() + PageNumber + de() + PageCount"
        '
        'TextBox29
        '
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(21.84910774230957, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6998995542526245, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox29.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox29.Value = "=Licencia(Parameters.IdEmpresa)"
        '
        'ReportHeaderSection1
        '
        Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(3.999999523162842, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox4, Me.txtTitulo, Me.TextBox3, Me.TextBox1, Me.TextBox7, Me.picLogo, Me.TextBox2, Me.TextBox5})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.80019998550415, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8220222592353821, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(19.136207580566406, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Value = "=NombreEstudioActual(Parameters.IdEstudio)"
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.9002000093460083, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(24.9364070892334, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8998001217842102, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTitulo.Value = "=ReporteLocalizacionAmenazasAreasVsCategorias()"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.80019998550415, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.990874241339043E-05, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(19.136207580566406, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8217223882675171, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3611104488372803, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.799799680709839, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388887524604797, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.StyleName = "PageInfo"
        Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.8002002239227295, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.799999713897705, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.1995991468429565, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'picLogo
        '
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.899999976158142, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.picLogo.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.ScaleProportional
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.990874241339043E-05, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.799799680709839, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8217222690582275, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Style.Font.Bold = True
        Me.TextBox2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox2.Value = "=NombreEmpresa() + "":"""
        '
        'TextBox5
        '
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8220220804214478, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.799799680709839, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Style.Font.Bold = True
        Me.TextBox5.Value = "=NombreEstudioCompleto() + "":"""
        '
        'ReporteLocalizacionAmenazasAreasCategorias
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1})
        Me.PageSettings.Landscape = True
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.0, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(1.5, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(1.5, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.0, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        ReportParameter1.Name = "IdEmpresa"
        ReportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        ReportParameter2.Name = "IdEstudio"
        ReportParameter2.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(ReportParameter1)
        Me.ReportParameters.Add(ReportParameter2)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.Width = New Telerik.Reporting.Drawing.Unit(24.936508178710938, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Builds the fixed layout and the two integer parameters. The category columns are not built
    ''' here: they appear only when NeedDataSource runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The data source is left empty so that NeedDataSource is raised and builds the data.
        DataSource = Nothing
    End Sub


    ''' <summary>
    ''' Runs when the report is processed. It loads the study's critical categories and its areas,
    ''' then fills a table with one row per area and one text column per category. It also adds a
    ''' header box and a detail box for each category, binds the table to the processing report and
    ''' sets the logo. Each cell needs its own threat query, so 4 areas and 3 categories make 12
    ''' service calls.
    ''' </summary>
    Private Sub ReportePerfilDeRiesgoResidualPorCategoríaDeRiesgo_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim serviciosReporte As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim serviciosReporte2 As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        ' The order of these category rows fixes the column order. Both loops below find a
        ' category by its position in this table.
        Dim categorias As DsEstudioCategoria = serviciosReporte.ConsultarCategoriasCriticasPorEstudio(IdEstudio)
        Dim area As DsEstudioArea = serviciosReporte2.ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(IdEstudio)
        Dim tablaDatosReporte, tabla As New DataTable
        Dim temporal As String
        Dim nombreCat, amenazas As Telerik.Reporting.TextBox

        ' The first three columns are fixed; the category columns follow them.
        tabla.Columns.Add("idEstudioArea", Type.GetType("System.Int32"))
        ' idArea is typed String, and TextBox10 joins it with a space and nombreArea to form the
        ' row label.
        tabla.Columns.Add("idArea", Type.GetType("System.String"))
        tabla.Columns.Add("nombreArea", Type.GetType("System.String"))

        ' Counts categories to set each box's position and name. The area loop later reuses it as
        ' its column index, so its value after this loop is not kept.
        Dim contador As Integer = 0

        ' With no categories, no columns or boxes are added and each row holds only the three
        ' fixed fields.
        For Each row As DsEstudioCategoria.TblEstudioCategoriaRow In categorias.TblEstudioCategoria
            ' The column name is built from the category id, so id 12 gives "categoria12". Two
            ' categories with the same id would make Columns.Add throw for the repeated name.
            tabla.Columns.Add("categoria" & row.idCategoriaRiesgo, Type.GetType("System.String"))
            ' The header and detail boxes are added only if absent, but the data column is always
            ' added because tabla is new on every call.
            If Me.ReportHeaderSection1.Items.ContainsKey("txtNombreCategoria" & contador) = True Then
                Continue For
            End If
            ' The header box goes at the same x position as its detail box, so each title sits
            ' above its column.
            nombreCat = New Telerik.Reporting.TextBox
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {nombreCat})
            ' Columns sit side by side, 2.2327 cm wide, starting at 6.4076 cm; for example, the
            ' third category (contador 2) starts at 6.4076 + 2 × 2.2327 = 10.8730 cm.
            nombreCat.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.407607078552246 + (contador * 2.232703685760498), Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.809523820877075, Telerik.Reporting.Drawing.UnitType.Cm))
            nombreCat.Name = "txtNombreCategoria" & contador
            nombreCat.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.232703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
            nombreCat.Value = categorias.TblEstudioCategoria(contador).descripcionCategoria
            nombreCat.Style.Font.Bold = True

            ' The detail box gets a solid border on every side, so the filled cells form a grid
            ' under the titles.
            amenazas = New Telerik.Reporting.TextBox
            Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {amenazas})
            ' Its y offset is 0, so the box lines up with TextBox10 on the same detail row.
            amenazas.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.407607078552246 + (contador * 2.232703685760498), Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0, Telerik.Reporting.Drawing.UnitType.Cm))
            amenazas.Name = "txtCategoria" & contador
            amenazas.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.232703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
            ' This expression must name the same column that was added to tabla for this category.
            amenazas.Value = "=Fields.categoria" & row.idCategoriaRiesgo
            amenazas.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid

            contador = contador + 1

        Next

        Dim datos As DsAreaCategoria

        ' Each area returned for the study becomes exactly one row of the report.
        For Each row As DsEstudioArea.TblEstudioAreaRow In area.TblEstudioArea
            Dim datoInsertar As DataRow = tabla.NewRow
            datoInsertar("idEstudioArea") = row.idEstudioArea
            datoInsertar("idArea") = row.idArea
            datoInsertar("nombreArea") = row.nombreArea
            ' Columns from index 3 on are the category columns, in the order they were added, so
            ' contador - 3 picks the matching category; adding or removing a fixed column above
            ' shifts this offset.
            For contador = 3 To tabla.Columns.Count - 1
                ' Column 0 holds idEstudioArea, the key used to look up threats for the area.
                datos = serviciosReporte2.ConsultarAmenazasEnAreaAndCategoria(CInt(datoInsertar(0)), categorias.TblEstudioCategoria(contador - 3).idEstudioCategoria)
                ' Reset for each cell so that threat ids from one category do not carry into the
                ' next.
                temporal = ""
                For Each row2 As DsAreaCategoria.TblAreaCategoriaRow In datos.TblAreaCategoria
                    ' Threat ids are joined as " - 5 - 8"; an area with no threats in the category
                    ' gets an empty cell.
                    temporal = temporal & " - " & row2.idAmenaza
                Next

                ' The cell is addressed by column index, which matches the category picked above
                ' through contador - 3.
                datoInsertar(tabla.Columns(contador)) = temporal
            Next

            ' The row is added only after every category cell has been filled.
            tabla.Rows.Add(datoInsertar)
        Next

        ' The data is bound to the processing instance passed as sender, not to the report
        ' definition.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        ' A fresh table named "Table" replaces the unnamed one declared earlier.
        tablaDatosReporte = New DataTable("Table")
        ' Merge copies the rows into a table named "Table", the name DataMember points to.
        tablaDatosReporte.Merge(tabla)
        processingReport.DataMember = "Table"
        processingReport.DataSource = tablaDatosReporte

        ' The company is loaded again here because the logo is a picture value, not a text
        ' expression.
        Dim configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim selEmpresa As DsEmpresa = configuracion.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first company row; the lookup fails if CargarEmpresa returns
        ' none.
        picLogo.Value = selEmpresa.tblEmpresa(0).logo

    End Sub

    ''' <summary>
    ''' Read by NeedDataSource. Setting it also updates the IdEmpresa report parameter used by the
    ''' header and footer expressions.
    ''' </summary>
    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The setter also stores the id in the report parameter that the header and footer
            ' expressions read.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Relies on InitializeComponent having added the IdEmpresa parameter, so it only works after
    ''' the constructor has run.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Called from the TextBox3 expression with Parameters.IdEmpresa. It returns the name from the
    ''' first company row and declares no return type, so the result comes back as Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracion As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim selectEmpresa As DsEmpresa = configuracion.CargarEmpresa(IdEmpresa)
        Return selectEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Used by the footer expression together with de, PageNumber and PageCount. On page 3 of 7 it
    ''' reads as Pagina's text, 3, de's text, 7.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>
    ''' Used by TextBox2, which appends a colon to label the company name beside it.
    ''' </summary>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    ''' <summary>
    ''' Used by TextBox5, which appends a colon to label the study name shown by TextBox4.
    ''' </summary>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    ''' <summary>
    ''' Read by NeedDataSource to choose the study's categories and areas.
    ''' </summary>
    Public Property IdEstudio As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' Keeps the IdEstudio report parameter in step with the property so header expressions
            ' see the same study.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    ''' <summary>
    ''' Like InicializarEmpresa, this needs the IdEstudio parameter that InitializeComponent
    ''' creates.
    ''' </summary>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Called from the TextBox4 expression. It loads the study through the stage-one service and
    ''' returns the name from the first row.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim serviciosEtapaUno As ISistemaGestionRiesgosEtapaUno
        serviciosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim selectEstudio As DsEstudio = serviciosEtapaUno.CargarEstudio(IdEstudio)
        Return selectEstudio.TblEstudio.Item(0).nombreEstudio
    End Function

    ''' <summary>
    ''' Supplies the localized report title shown in txtTitulo.
    ''' </summary>
    Public Shared Function ReporteLocalizacionAmenazasAreasVsCategorias() As String
        Return My.Resources.Idioma.ReporteLocalizacionAmenazasAreasVsCategorias
    End Function

    Public Shared Function de() As String
        ' Padded with spaces so the footer reads as "page N of M" without joined words.
        Return " " & My.Resources.Idioma.de & " "
    End Function

    ''' <summary>
    ''' Builds the footer text for TextBox29: a fixed prefix, the localized licence label, then the
    ''' licence holder's company name for Parameters.IdEmpresa.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim empresaCfgServ As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresaadq As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim datosLicencia As DataSet = empresaadq.LicenciaAdquirida(IdEmpresa)
        ' Takes the licence holder from the first row of the first table returned.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & datosLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
