' Builds a report that crosses a study's scenarios with its critical risk categories, showing in
' each cell the threat ids that link that scenario to that category. IdEmpresa and IdEstudio write
' their values into report parameters and also keep them in fields, which the NeedDataSource
' handler reads. The handler takes categories and scenarios from the service locator. It adds a
' data column and a header/detail text box pair for each category, fills one row per scenario,
' then binds the table and the company logo. Shared functions return localized resource text and
' company or study names.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

Imports Com.Alvozo.LogicaNegocio
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Data

Partial Public Class ReporteLocalizacionAmenazasEscenariosCategorias
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()

        ' Telerik raises NeedDataSource only while DataSource is Nothing, so clearing it here lets
        ' the handler below supply the data at processing time.
        Me.DataSource = Nothing
    End Sub

    Dim _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so if the "IdEmpresa" parameter does not
            ' exist the setter throws and the field keeps its old value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Reads the name from the first row of the loaded company table, so an id with no matching
    ''' company makes the index fail. The function has no declared return type, so it returns
    ''' Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim Configuracion = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds = Configuracion.CargarEmpresa(IdEmpresa)
        Return (ds.tblEmpresa(0).nombreEmpresa)
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function
    Dim _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The same order as the IdEmpresa setter: the "IdEstudio" parameter is set first, then
            ' the field.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' Like NombreEmpresaActual, this uses the first row of the study table returned for the id.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim Configuracion = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim ds = Configuracion.CargarEstudio(IdEstudio)
        Return (ds.TblEstudio(0).nombreEstudio)
    End Function

    Public Shared Function ReporteLocalizacionAmenazasEscenariosVsCategorias() As String
        Return My.Resources.Idioma.ReporteLocalizacionAmenazasEscenariosVsCategorias
    End Function

    Private Sub ReportePerfilDeRiesgoResidualPorCategoríaDeRiesgo_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.NeedDataSource
        Dim ISGR2 As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim ISGR3 As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)

        Dim dsCategoria As DsEstudioCategoria = ISGR2.ConsultarCategoriasCriticasPorEstudio(IdEstudio)
        Dim dsEscenario As DsEstudioEscenario = ISGR3.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(IdEstudio)
        ' The first three columns hold scenario data. A string column for each category is
        ' appended after them, and the fill loop below depends on that order.
        Dim tableResultado As New DataTable
        Dim tipoInteger As Type = Type.GetType("System.Int32")
        Dim tipoString As Type = Type.GetType("System.String")
        tableResultado.Columns.Add("idEstudioEscenario", tipoInteger)
        tableResultado.Columns.Add("idEscenario", tipoString)
        tableResultado.Columns.Add("descripcionEscenario", tipoString)
        Dim row As DataRow

        ' cont counts the category text-box pairs created so far and sets their horizontal offset.
        ' For example, cont = 2 gives 6.4076 + 2.2327 × 2 ≈ 10.873 cm. Header and detail boxes
        ' share that x and the 2.2327 cm width, so each category heading sits directly above its
        ' column.
        Dim cont As Integer = 0
        For Each rowCategoria In dsCategoria.TblEstudioCategoria
            tableResultado.Columns.Add("categoria" & rowCategoria.idCategoriaRiesgo, tipoString)
            'Validacion para no generar 2 veces los mismos elementos temporales.
            Dim txt As Telerik.Reporting.TextBox
            ' The text boxes are added to the report sections themselves, so this name check keeps
            ' a repeated run of the handler from adding a second set.
            If Me.ReportHeaderSection1.Items.ContainsKey("txtNombreCategoria" & cont) Then
            Else
                'Creamos los textbox
                txt = New TextBox()
                Me.ReportHeaderSection1.Items.AddRange(New ReportItemBase() {txt})
                txt.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.407607078552246 + (2.232703685760498 * cont), Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.700200319290161, Telerik.Reporting.Drawing.UnitType.Cm))
                txt.Name = "txtNombreCategoria" & cont
                txt.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.232703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
                ' The heading text comes from the category row at index cont, not from
                ' rowCategoria.
                txt.Value = dsCategoria.TblEstudioCategoria(cont).descripcionCategoria
                txt.Style.Font.Bold = True

                txt = New TextBox()
                Me.DetailSection1.Items.AddRange(New ReportItemBase() {txt})
                txt.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.407607078552246 + (2.232703685760498 * cont), Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0, Telerik.Reporting.Drawing.UnitType.Cm))
                txt.Name = "txtCategoria" & cont
                txt.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.232703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
                ' This binds the detail cell to the column added above. For example,
                ' idCategoriaRiesgo 7 gives "=Fields.categoria7".
                txt.Value = "=Fields.categoria" & rowCategoria.idCategoriaRiesgo
                txt.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
                cont += 1
            End If
        Next

        For Each rowEscenario In dsEscenario.TblEstudioEscenario
            row = tableResultado.NewRow
            row("idEstudioEscenario") = rowEscenario.idEstudioEscenario
            row("idEscenario") = rowEscenario.idEscenario
            row("descripcionEscenario") = rowEscenario.descripcionEscenario
            ' cont is reused here. Column index cont maps to category row cont − 3, so with three
            ' categories columns 3–5 read category rows 0–2.
            For cont = 3 To tableResultado.Columns.Count - 1
                ' row(0) is idEstudioEscenario, set just above, so the threats are looked up per
                ' scenario-study link and per study-category link.
                Dim dsEscenarioCategoria = ISGR3.ConsultarAmenazasEnEscenarioAndCategoria(row(0), dsCategoria.TblEstudioCategoria(cont - 3).idEstudioCategoria)
                Dim amenazas As String = ""
                For Each rowAmenazas In dsEscenarioCategoria.TblEscenarioCategoria
                    ' Each threat id is prefixed with " - ". For example, ids 4 and 9 give " - 4 -
                    ' 9". A pair with no threats leaves the cell as an empty string.
                    amenazas = amenazas & " - " & rowAmenazas.idAmenaza
                Next
                row(tableResultado.Columns(cont)) = amenazas
            Next
            tableResultado.Rows.Add(row)
        Next
        ' sender is the processing instance being rendered, so the data is bound to that instance
        ' rather than to this report definition.
        Dim report As Telerik.Reporting.Processing.Report = sender
        Dim table As DataTable = New DataTable("Table")
        ' Merging copies the rows into a table named "Table", which is the name the DataMember
        ' below expects.
        table.Merge(tableResultado)
        ' Set the data source
        report.DataMember = "Table"
        report.DataSource = table

        Dim _IConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = _IConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' The logo is taken from the first row of the company loaded for IdEmpresa.
        picLogo.Value = ds.tblEmpresa(0).logo


    End Sub
    Public Shared Function de() As String
        ' The localized word is returned with a single space on each side.
        Return " " & My.Resources.Idioma.de & " "
    End Function
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim _IConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DAOEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa


        ' The license data comes from a DAO created directly here, not from the located service.
        Dim ds As DataSet = DAOEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The text is built from a fixed product name, the localized license word, and
        ' nombreEmpresa from the first row of the first returned table.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function


End Class
