' Builds a report of threat evaluations after controls for one study category, and beside it a
' probability-by-impact matrix whose cells are colored by criticality and list the threat ids in
' each cell. The NeedDataSource handler loads the category's rows by IdEstudioCategoria and binds
' them, then calls LlenarMatriz. LlenarMatriz reads the company's idMetodo and picks either a 3×3
' grid or a 5×5 grid. Each grid is filled in a fixed order: axis headers first, then colors, then
' ids, because the color and id lookups read the header text boxes' values. The IdEmpresa and
' IdEstudio setters copy their value into report parameters, and the shared functions return
' localized labels or look up company names, study names and license text.
Option Strict Off
Option Explicit On

Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' Clearing DataSource leaves the report with no bound data, so Telerik raises
        ' NeedDataSource at render time, which is where the rows are loaded.
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' The category id filters both the detail rows and every matrix cell query; unlike IdEmpresa
    ''' and IdEstudio, setting it writes no report parameter.
    ''' </summary>
    Private _idEstudioCategoria As Integer
    Public Property IdEstudioCategoria() As Integer
        Get
            Return _idEstudioCategoria
        End Get
        Set(ByVal Value As Integer)
            _idEstudioCategoria = Value
        End Set
    End Property

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' The parameter is written before the field, so the report parameter and the property
            ' hold the same company id after any assignment.
            Me.InicializarEmpresa(Value)
            _idEmpresa = Value
        End Set
    End Property

    'Este metodo se ejecuta cuando se modifica el idEmpresa en el parametro
    'ya sea desde afuera del reporte o cuando se renderiza el reporte.
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    'Este metodo se utiliza para hacer referencia a la tabla de empresas
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' Returns the name from the first company row only, so the company id must match at least
        ' one row or indexing row 0 fails; under Option Strict Off the return type is Object.
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim ds As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        ' These shared label functions just read the Idioma resources, so the text follows the
        ' resource culture in effect when they are called.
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

    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal Value As Integer)
            Me.InicializarEstudio(Value)
            _idEstudio = Value
        End Set
    End Property

    'Este metodo se ejecuta cuando se modifica el idEstudio en el parametro
    'ya sea desde afuera del reporte o cuando se renderiza el reporte.
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    'Este metodo se utiliza para hacer referencia a la tabla de estudios
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim ds As DsEstudio
        ' The study lookup goes through the stage-one service, while the company lookup above uses
        ' the company configuration service; like that one, it reads only row 0.
        Dim proxy As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        ds = proxy.CargarEstudio(IdEstudio)

        Return ds.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria() As String
        Return My.Resources.Idioma.ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria
    End Function

    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    Public Shared Function ProbabilidadDespuesDeControles() As String
        Return My.Resources.Idioma.ProbabilidadDespuesDeControles
    End Function

    Public Shared Function Valor() As String
        Return My.Resources.Idioma.Valor
    End Function

    Public Shared Function ImpactoDespuesDeControles() As String
        Return My.Resources.Idioma.ImpactoDespuesDeControles
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function RiesgoDespuesDeControles() As String
        Return My.Resources.Idioma.RiesgoDespuesDeControles
    End Function

    Public Shared Function Probabilidad() As String
        Return My.Resources.Idioma.Probabilidad
    End Function

    Public Shared Function Impacto() As String
        Return My.Resources.Idioma.Impacto
    End Function

    Public Shared Function Riesgo() As String
        Return My.Resources.Idioma.Riesgo
    End Function

    ''' <summary>
    ''' Runs when the report has no data source; sender is the processing instance being rendered,
    ''' so the data is bound to that instance rather than to this definition.
    ''' </summary>
    Private Sub ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim proxy As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        ' One service call returns every threat evaluation row for the current category; these
        ' rows drive the report body, while the matrix makes its own per-cell queries below.
        Dim dsReporte As DsEstudioAmenaza = proxy.ConsultarEvaluacionDCAmenazasPorCategoria(IdEstudioCategoria)

        Dim reporte As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dataBase As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
        ' Merging into a new table named "Table" copies the schema and rows from
        ' TblEstudioAmenaza, and the DataMember set next selects the table by that name.
        Dim dsDatos As New DataTable("Table")

        dsDatos.Merge(dsReporte.TblEstudioAmenaza())
        reporte.DataMember = "Table"
        reporte.DataSource = dsDatos

        ' The matrix is filled after binding and uses IdEmpresa and IdEstudioCategoria, so both
        ' properties must be set before rendering.
        LlenarMatriz()
    End Sub


    Private Sub LlenarMatriz()

        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim ds As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        ' Only idMetodo 1 selects the 3×3 grid; any other value, for example 2 or 0, falls through
        ' to the 5×5 grid.
        If ds.tblEmpresa(0).idMetodo = 1 Then
            LlenarMetodo1()
        Else
            LlenarMetodo2()
        End If

    End Sub

    Private Sub LlenarMetodo1()
        ' Headers must come first: LlenarColores1 and LlenarValores1 pass txtProbabilidadN.Value
        ' and txtImpactoN.Value to the services, and those values are set here.
        LlenarProbabilidadEImpacto1()
        LlenarColores1()
        LlenarValores1()
    End Sub

    Private Sub LlenarMetodo2()
        LlenarProbabilidadEImpacto2()
        LlenarColores2()
        LlenarValores2()
    End Sub

    ''' <summary>
    ''' Cell txtR_C sits at probability header R and impact header C, so txt2_3 pairs
    ''' txtProbabilidad2 with txtImpacto3; only rows and columns 1 to 3 are queried and the rest are
    ''' hidden, the same set that LlenarColores1 hides.
    ''' </summary>
    Private Sub LlenarValores1()
        LlenarValorCelda(txtProbabilidad1, txtImpacto1, txt1_1)
        LlenarValorCelda(txtProbabilidad1, txtImpacto2, txt1_2)
        LlenarValorCelda(txtProbabilidad1, txtImpacto3, txt1_3)

        txt1_4.Visible = False
        txt1_5.Visible = False

        LlenarValorCelda(txtProbabilidad2, txtImpacto1, txt2_1)
        LlenarValorCelda(txtProbabilidad2, txtImpacto2, txt2_2)
        LlenarValorCelda(txtProbabilidad2, txtImpacto3, txt2_3)

        txt2_4.Visible = False
        txt2_5.Visible = False

        LlenarValorCelda(txtProbabilidad3, txtImpacto1, txt3_1)
        LlenarValorCelda(txtProbabilidad3, txtImpacto2, txt3_2)
        LlenarValorCelda(txtProbabilidad3, txtImpacto3, txt3_3)

        txt3_4.Visible = False
        txt3_5.Visible = False

        txt4_1.Visible = False
        txt4_2.Visible = False
        txt4_3.Visible = False
        txt4_4.Visible = False
        txt4_5.Visible = False

        txt5_1.Visible = False
        txt5_2.Visible = False
        txt5_3.Visible = False
        txt5_4.Visible = False
        txt5_5.Visible = False
    End Sub

    ''' <summary>
    ''' Fills all 25 cells, each with its own service call, so one 5×5 render makes 25 id queries
    ''' plus 25 color queries.
    ''' </summary>
    Private Sub LlenarValores2()
        LlenarValorCelda(txtProbabilidad1, txtImpacto1, txt1_1)
        LlenarValorCelda(txtProbabilidad1, txtImpacto2, txt1_2)
        LlenarValorCelda(txtProbabilidad1, txtImpacto3, txt1_3)
        LlenarValorCelda(txtProbabilidad1, txtImpacto4, txt1_4)
        LlenarValorCelda(txtProbabilidad1, txtImpacto5, txt1_5)

        LlenarValorCelda(txtProbabilidad2, txtImpacto1, txt2_1)
        LlenarValorCelda(txtProbabilidad2, txtImpacto2, txt2_2)
        LlenarValorCelda(txtProbabilidad2, txtImpacto3, txt2_3)
        LlenarValorCelda(txtProbabilidad2, txtImpacto4, txt2_4)
        LlenarValorCelda(txtProbabilidad2, txtImpacto5, txt2_5)

        LlenarValorCelda(txtProbabilidad3, txtImpacto1, txt3_1)
        LlenarValorCelda(txtProbabilidad3, txtImpacto2, txt3_2)
        LlenarValorCelda(txtProbabilidad3, txtImpacto3, txt3_3)
        LlenarValorCelda(txtProbabilidad3, txtImpacto4, txt3_4)
        LlenarValorCelda(txtProbabilidad3, txtImpacto5, txt3_5)

        LlenarValorCelda(txtProbabilidad4, txtImpacto1, txt4_1)
        LlenarValorCelda(txtProbabilidad4, txtImpacto2, txt4_2)
        LlenarValorCelda(txtProbabilidad4, txtImpacto3, txt4_3)
        LlenarValorCelda(txtProbabilidad4, txtImpacto4, txt4_4)
        LlenarValorCelda(txtProbabilidad4, txtImpacto5, txt4_5)

        LlenarValorCelda(txtProbabilidad5, txtImpacto1, txt5_1)
        LlenarValorCelda(txtProbabilidad5, txtImpacto2, txt5_2)
        LlenarValorCelda(txtProbabilidad5, txtImpacto3, txt5_3)
        LlenarValorCelda(txtProbabilidad5, txtImpacto4, txt5_4)
        LlenarValorCelda(txtProbabilidad5, txtImpacto5, txt5_5)
    End Sub

    ''' <summary>
    ''' Lists the ids of the category's threats that fall at this probability and impact pair,
    ''' comma-separated; rows with ids 4, 7 and 9 give "4, 7, 9", and no rows leave the cell empty.
    ''' </summary>
    Private Sub LlenarValorCelda(ByVal probabilidad As Telerik.Reporting.TextBox, ByVal impacto As Telerik.Reporting.TextBox, ByVal celda As Telerik.Reporting.TextBox)
        Dim proxy As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim ds As DsAmenaza = proxy.ConsultarAmenazasDeCategoriaPorCeldaSemaforoRDC(IdEstudioCategoria, probabilidad.Value, impacto.Value)

        ' Resetting the cell first keeps a second fill of the same report from appending ids to
        ' those already shown.
        celda.Value = ""

        For Each rowAmenaza As DsAmenaza.TblAmenazaRow In ds.TblAmenaza

            ' With Option Strict Off, this compares the late-bound Object value as text; the first
            ' id is written without a leading separator, and each later one is prefixed with ", ".
            If celda.Value <> "" Then
                celda.Value = celda.Value & ", " & rowAmenaza.idAmenaza
            Else
                celda.Value = rowAmenaza.idAmenaza
            End If

        Next
    End Sub
    Private Sub LlenarColores1()
        ' Colors cover the same 3×3 cells as LlenarValores1; the hidden cells get no style.
        LlenarColorCelda(txtProbabilidad1, txtImpacto1, txt1_1)
        LlenarColorCelda(txtProbabilidad1, txtImpacto2, txt1_2)
        LlenarColorCelda(txtProbabilidad1, txtImpacto3, txt1_3)

        txt1_4.Visible = False
        txt1_5.Visible = False

        LlenarColorCelda(txtProbabilidad2, txtImpacto1, txt2_1)
        LlenarColorCelda(txtProbabilidad2, txtImpacto2, txt2_2)
        LlenarColorCelda(txtProbabilidad2, txtImpacto3, txt2_3)

        txt2_4.Visible = False
        txt2_5.Visible = False

        LlenarColorCelda(txtProbabilidad3, txtImpacto1, txt3_1)
        LlenarColorCelda(txtProbabilidad3, txtImpacto2, txt3_2)
        LlenarColorCelda(txtProbabilidad3, txtImpacto3, txt3_3)

        txt3_4.Visible = False
        txt3_5.Visible = False

        txt4_1.Visible = False
        txt4_2.Visible = False
        txt4_3.Visible = False
        txt4_4.Visible = False
        txt4_5.Visible = False

        txt5_1.Visible = False
        txt5_2.Visible = False
        txt5_3.Visible = False
        txt5_4.Visible = False
        txt5_5.Visible = False
    End Sub

    Private Sub LlenarColores2()
        LlenarColorCelda(txtProbabilidad1, txtImpacto1, txt1_1)
        LlenarColorCelda(txtProbabilidad1, txtImpacto2, txt1_2)
        LlenarColorCelda(txtProbabilidad1, txtImpacto3, txt1_3)
        LlenarColorCelda(txtProbabilidad1, txtImpacto4, txt1_4)
        LlenarColorCelda(txtProbabilidad1, txtImpacto5, txt1_5)

        LlenarColorCelda(txtProbabilidad2, txtImpacto1, txt2_1)
        LlenarColorCelda(txtProbabilidad2, txtImpacto2, txt2_2)
        LlenarColorCelda(txtProbabilidad2, txtImpacto3, txt2_3)
        LlenarColorCelda(txtProbabilidad2, txtImpacto4, txt2_4)
        LlenarColorCelda(txtProbabilidad2, txtImpacto5, txt2_5)

        LlenarColorCelda(txtProbabilidad3, txtImpacto1, txt3_1)
        LlenarColorCelda(txtProbabilidad3, txtImpacto2, txt3_2)
        LlenarColorCelda(txtProbabilidad3, txtImpacto3, txt3_3)
        LlenarColorCelda(txtProbabilidad3, txtImpacto4, txt3_4)
        LlenarColorCelda(txtProbabilidad3, txtImpacto5, txt3_5)

        LlenarColorCelda(txtProbabilidad4, txtImpacto1, txt4_1)
        LlenarColorCelda(txtProbabilidad4, txtImpacto2, txt4_2)
        LlenarColorCelda(txtProbabilidad4, txtImpacto3, txt4_3)
        LlenarColorCelda(txtProbabilidad4, txtImpacto4, txt4_4)
        LlenarColorCelda(txtProbabilidad4, txtImpacto5, txt4_5)

        LlenarColorCelda(txtProbabilidad5, txtImpacto1, txt5_1)
        LlenarColorCelda(txtProbabilidad5, txtImpacto2, txt5_2)
        LlenarColorCelda(txtProbabilidad5, txtImpacto3, txt5_3)
        LlenarColorCelda(txtProbabilidad5, txtImpacto4, txt5_4)
        LlenarColorCelda(txtProbabilidad5, txtImpacto5, txt5_5)
    End Sub

    ''' <summary>
    ''' Asks the stage-two service for the criticality color of this probability and impact pair for
    ''' the company, and reads only the first returned row.
    ''' </summary>
    Private Sub LlenarColorCelda(ByVal probabilidad As Telerik.Reporting.TextBox, ByVal impacto As Telerik.Reporting.TextBox, ByVal celda As Telerik.Reporting.TextBox)
        Dim proxy As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim ds As DsCriticidad = proxy.ObtenerColorSemaforoRiesgoInherente(probabilidad.Value, impacto.Value, IdEmpresa)

        ' The color names are compared with binary string comparison, so the case must match
        ' exactly; any name other than these four leaves the cell's background and border
        ' unchanged.
        If ds.TblCriticidad(0).colorNivel = "rojo" Then
            celda.Style.BackgroundColor = Drawing.Color.Red
            celda.Style.BorderColor.[Default] = Drawing.Color.Black
        ElseIf ds.TblCriticidad(0).colorNivel = "amarillo" Then
            celda.Style.BackgroundColor = Drawing.Color.Yellow
            celda.Style.BorderColor.[Default] = Drawing.Color.Black
        ElseIf ds.TblCriticidad(0).colorNivel = "naranja" Then
            celda.Style.BackgroundColor = Drawing.Color.Orange
            celda.Style.BorderColor.[Default] = Drawing.Color.Black
        ElseIf ds.TblCriticidad(0).colorNivel = "verde" Then
            celda.Style.BackgroundColor = Drawing.Color.Green
            celda.Style.BorderColor.[Default] = Drawing.Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Takes the first five probability and impact rows in the order the service returns them, so
    ''' that order sets the order of the axes; fewer than five rows in either table makes the row
    ''' index fail.
    ''' </summary>
    Private Sub LlenarProbabilidadEImpacto2()
        Dim configuracionElementoSGR As Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim dsProbabilidad As DsProbabilidad = configuracionElementoSGR.ConsultarProbabilidad(IdEmpresa)
        Dim dsImpacto As DsImpacto = configuracionElementoSGR.ConsultarImpacto(IdEmpresa)

        ' Each header's Value is later passed as-is to both cell services, so these values must be
        ' the ones those services accept as probability and impact.
        txtProbabilidad1.Value = dsProbabilidad.tblProbabilidad(0).valorProbabilidad
        txtProbabilidad2.Value = dsProbabilidad.tblProbabilidad(1).valorProbabilidad
        txtProbabilidad3.Value = dsProbabilidad.tblProbabilidad(2).valorProbabilidad
        txtProbabilidad4.Value = dsProbabilidad.tblProbabilidad(3).valorProbabilidad
        txtProbabilidad5.Value = dsProbabilidad.tblProbabilidad(4).valorProbabilidad

        txtImpacto1.Value = dsImpacto.TblImpacto(0).valorImpacto
        txtImpacto2.Value = dsImpacto.TblImpacto(1).valorImpacto
        txtImpacto3.Value = dsImpacto.TblImpacto(2).valorImpacto
        txtImpacto4.Value = dsImpacto.TblImpacto(3).valorImpacto
        txtImpacto5.Value = dsImpacto.TblImpacto(4).valorImpacto
    End Sub
    ''' <summary>
    ''' Same source as the 5×5 version, but reads only rows 0 to 2 of each table and hides the
    ''' fourth and fifth headers, so a 3×3 company needs at least three rows in each table.
    ''' </summary>
    Private Sub LlenarProbabilidadEImpacto1()
        Dim configuracionElementoSGR As Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim dsProbabilidad As DsProbabilidad = configuracionElementoSGR.ConsultarProbabilidad(IdEmpresa)
        Dim dsImpacto As DsImpacto = configuracionElementoSGR.ConsultarImpacto(IdEmpresa)

        txtProbabilidad1.Value = dsProbabilidad.tblProbabilidad(0).valorProbabilidad
        txtProbabilidad2.Value = dsProbabilidad.tblProbabilidad(1).valorProbabilidad
        txtProbabilidad3.Value = dsProbabilidad.tblProbabilidad(2).valorProbabilidad

        txtProbabilidad4.Visible = False
        txtProbabilidad5.Visible = False

        txtImpacto1.Value = dsImpacto.TblImpacto(0).valorImpacto
        txtImpacto2.Value = dsImpacto.TblImpacto(1).valorImpacto
        txtImpacto3.Value = dsImpacto.TblImpacto(2).valorImpacto

        txtImpacto4.Visible = False
        txtImpacto5.Visible = False
    End Sub

    ''' <summary>
    ''' Builds the license footer from a fixed prefix, the localized license label, a space, and the
    ''' nombreEmpresa column of the first row of the first table that DaoEmpresa.LicenciaAdquirida
    ''' returns.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim proxyEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        ' The license data is read through the data-access DAO, not through the configuration
        ' service, and it must return at least one table with one row for the indexing below to
        ' succeed.
        Dim licenciaAdquirida As System.Data.DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & licenciaAdquirida.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
