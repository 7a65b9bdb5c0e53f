' Builds a Telerik report that relates areas to risk categories for one study, and shows the
' company logo and localized labels. Callers set IdEmpresa and IdEstudio. Each setter copies its
' value into the report parameter of the same name and keeps it in a field. Because the
' constructor clears DataSource, the report raises NeedDataSource at render time, and that handler
' reads both fields to load the rows and the logo, so both must be set before rendering. The
' shared functions return localized strings or look up company, study and license names by id.
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteRelacionAreasCategoriasRiesgo
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Leaving DataSource as Nothing is what makes Telerik raise NeedDataSource, so data is loaded
    ''' with whatever ids are set when rendering starts.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, and both end up holding the same
            ' id.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Returns the name from the first row of the company table, so an id with no rows makes the
    ''' index fail instead of giving an empty name.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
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

    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Like NombreEmpresaActual, this reads row 0 of the loaded study table, so the study must
    ''' exist.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim sgr As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = sgr.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteMatrizRelacionAreaCategoriasRiesgo() As String
        Return My.Resources.Idioma.ReporteMatrizRelacionAreaCategoriasRiesgo
    End Function

    ''' <summary>
    ''' Data is bound to the processing instance passed as sender, not to this definition.
    ''' </summary>
    Private Sub ReporteRelacionAreasCategoriasRiesgo_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim daoAreaCategoria As Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoAreaCategoria = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAreaCategoria)
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim dataBase As Com.Alvozo.AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' The query's first table is merged into a table named Table so that the DataMember set
        ' next names it. Merging into an empty table brings over both schema and rows.
        Dim dt As New DataTable("Table")
        dt.Merge(daoAreaCategoria.ReporteRelacionAreasCategoriasRiesgo(Me.IdEstudio).Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

        Dim configuracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa = configuracionEmpresa.CargarEmpresa(Me.IdEmpresa)
        ' The logo comes from the first company row for IdEmpresa and is reloaded on every render.
        Me.picLogo.Value = dsEmpresa.tblEmpresa(0).logo
    End Sub

    ''' <summary>
    ''' Pads the localized word with a space on each side so it can sit between two values.
    ''' </summary>
    Public Shared Function de() As String
        Return " " & My.Resources.Idioma.de & " "
    End Function

    Public Shared Function Licencia(IdEmpresa As Integer) As String
        Dim configuracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim sgrDaoEmpresa As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsEmpresa As Data.DataSet = sgrDaoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' Joins a fixed product label, the localized license word and the company name from row 0
        ' of the first returned table.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsEmpresa.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
