' Builds a Telerik report that lists the controls of one study, along with static helpers that its
' text boxes can call for localized captions, the company and study names, and a license line.
' Setting IdEmpresa or IdEstudio copies the value into the report parameter of the same name and
' into a private field. When the report is processed, NeedDataSource reads IdEstudio and loads
' that study's control rows. So IdEstudio must be set before processing starts.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Partial Public Class ReporteListaGeneralControles
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Backing fields for IdEmpresa and IdEstudio; they hold the same values that the setters push
    ''' into ReportParameters.
    ''' </summary>
    Private _idEmpresa As Int32
    Private _idEstudio As Int32

    Sub New()
        InitializeComponent()
        ' Leaving DataSource as Nothing makes Telerik raise NeedDataSource at processing time,
        ' which is where the rows are actually loaded.
        Me.DataSource = Nothing
    End Sub


#Region "Empresa"
    ''' <summary>
    ''' Parametro de la empresa 
    ''' </summary>
    Public Property IdEmpresa() As Int32
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Int32)
            ' The report definition must contain a parameter named IdEmpresa, because the setter
            ' writes it before storing the field.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Inicializacion del parametro idempresa para 
    ''' que no se muestre en la configuracion
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Int32)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Metodo que obtine el nombre de la empresa a partir 
    ''' del codigo de la empresa en ese momento
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de la empresa</param>
    ''' <returns>Nombre de la empresa</returns>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Int32)
        Dim empresaService As IConfiguracionEmpresa
        Dim dsEmpresaActual As DsEmpresa

        empresaService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsEmpresaActual = empresaService.CargarEmpresa(IdEmpresa)
        ' Reads only the first row of tblEmpresa, so the lookup must return at least one row for
        ' the given id.
        Return dsEmpresaActual.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        ' These captions come from the Idioma resources, so the text follows the current UI
        ' culture.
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

#End Region

#Region "Estudio"

    ''' <summary>
    ''' Parametro del estudio 
    ''' </summary>
    Public Property IdEstudio() As Int32
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Int32)
            ' Same pattern as IdEmpresa: a parameter named IdEstudio must exist in the report
            ' definition.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    ''' <summary>
    ''' Inicializacion del parametro IdEstudio para 
    ''' que no se muestra el parametro
    ''' </summary>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Int32)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub


    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Int32)
        Dim sgr As ISistemaGestionRiesgosEtapaUno
        Dim dsEstudioActual As DsEstudio

        sgr = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudioActual = sgr.CargarEstudio(IdEstudio)
        ' Uses the first TblEstudio row only, which needs at least one match for the id.
        Return dsEstudioActual.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteListaGeneralesDeControles() As String
        Return My.Resources.Idioma.ReporteListaGeneralesDeControles
    End Function

    Public Shared Function Tipo() As String
        Return My.Resources.Idioma.Tipo
    End Function

    Public Shared Function Clase() As String
        Return My.Resources.Idioma.Clase
    End Function

    Public Shared Function DescripcionDetallada() As String
        Return My.Resources.Idioma.DescripcionDetallada
    End Function

    Private Sub ReporteListaGeneralControles_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim dao As IDaoAlcanceDeControles
        Dim databaseService As IDataBase
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles)

        ' The sender is the processing instance of the report, and the data is bound there instead
        ' of on this definition object.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        databaseService = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim data As New DataTable("Table")

        ' Merge copies both the schema and the rows of TblControlAmenazaObjetivo into the new
        ' table named "Table", and that name is what DataMember refers to.
        data.Merge(dao.ConsultarControlesDelEstudioPorIdEstudio(Me.IdEstudio).TblControlAmenazaObjetivo)
        processingReport.DataMember = "Table"
        processingReport.DataSource = data

    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Int32) As String
        Dim empresaService As IConfiguracionEmpresa
        Dim dao As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet

        empresaService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dao = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        ' The license query result is read from its first table, and that table must contain at
        ' least one row.
        ds = dao.LicenciaAdquirida(IdEmpresa)

        ' Joins a fixed product mark, the localized license label and the nombreEmpresa column of
        ' the first row. Appending the column's Object value converts it to text.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")

    End Function


#End Region


End Class
