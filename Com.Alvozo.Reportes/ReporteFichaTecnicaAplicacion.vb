' Defines a Telerik report that prints the technical sheet of the applications recorded for one
' study. Setting IdEmpresa or IdEstudio copies the value into the report parameter of the same
' name and stores it in a field. When the report is processed, the NeedDataSource handler reads
' IdEstudio, loads the matching application rows through a data-access service and binds them.
' IdEstudio must therefore be set before rendering. The shared functions return localized captions
' from the Idioma resources, turn pairs of flags into text, and look up a company name, a study
' name or a license line by id.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ReporteFichaTecnicaAplicacion
    Inherits Telerik.Reporting.Report


#Region "Constructores"

    Public Sub New()
        Me.InitializeComponent()
        ' Leaving DataSource as Nothing makes Telerik raise NeedDataSource at processing time, so
        ' the handler below supplies the rows.
        Me.DataSource = Nothing

    End Sub


#End Region

#Region "Empresa"


    Private _idEmpresa As Integer
    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            ' The report parameter is updated before the backing field, so a parameter name
            ' missing from the report definition fails before the property changes.
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(IdEmpresa As Integer)
        ' A parameter named "IdEmpresa" must exist in the report definition.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Resolves the company configuration service and loads the company by id, then returns
    ''' nombreEmpresa from the first row. If no company row comes back, indexing row 0 throws.
    ''' </summary>
    Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As Object

        Dim NombreEmpresa As String
        Dim configEmpresa As Configuracion.IConfiguracionEmpresa
        Dim empresa As DsEmpresa

        configEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)

        empresa = configEmpresa.CargarEmpresa(IdEmpresa)

        NombreEmpresa = empresa.tblEmpresa(0).nombreEmpresa

        Return NombreEmpresa

    End Function

    ''' <summary>
    ''' The caption functions from here on each return one localized string from the Idioma
    ''' resources, chosen by the current UI culture.
    ''' </summary>
    Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

#End Region

#Region "Estudio"

    Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    Private _idEstudio As Integer
    Public Property IdEstudio As Integer
        Get
            Return _idEstudio
        End Get
        Set(value As Integer)
            InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(IdEstudio As Integer)
        ' A parameter named "IdEstudio" must exist in the report definition. The data query does
        ' not use this parameter; it reads the IdEstudio property instead.
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Loads the study through the risk-management service and returns nombreEstudio from the first
    ''' TblEstudio row. An unknown id leaves no row 0, and indexing it throws.
    ''' </summary>
    Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As Object
        Dim NombreEstudio As String
        Dim estudio As DsEstudio
        Dim sisRiesgosEtapaUnoImpl As ISistemaGestionRiesgosEtapaUno
        sisRiesgosEtapaUnoImpl = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        estudio = sisRiesgosEtapaUnoImpl.CargarEstudio(IdEstudio)
        NombreEstudio = estudio.TblEstudio(0).nombreEstudio

        Return NombreEstudio
    End Function

#End Region

    Shared Function ap() As String
        Return My.Resources.Idioma.ReporteFichaTecnicaAplicacion
    End Function

    Shared Function InformacionGeneral() As String
        Return My.Resources.Idioma.InformacionGeneral
    End Function

    Shared Function TipoProcesamiento() As String
        Return My.Resources.Idioma.TipoProcesamiento
    End Function

    ''' <summary>
    ''' Joins the localized names of the selected processing modes. For example, (True, True) gives
    ''' the batch text, then ", ", then the online text. (False, True) gives only the online text,
    ''' and (False, False) gives an empty string.
    ''' </summary>
    Shared Function TipoProcesamientoRep(ByVal procesamientoPorLotes As Boolean, ByVal procesamientoEnLinea As Boolean) As String
        Dim tipoProcesamiento As String = ""

        If procesamientoPorLotes Then
            tipoProcesamiento = My.Resources.Idioma.ProcesamientoPorLotes
        End If

        ' The separator is added only when both flags are set, so a single mode has no stray
        ' comma.
        If procesamientoPorLotes And procesamientoEnLinea Then
            tipoProcesamiento += ", "
        End If

        If procesamientoEnLinea Then
            tipoProcesamiento += My.Resources.Idioma.ProcesamientoEnLinea
        End If

        Return tipoProcesamiento
    End Function

    ''' <summary>
    ''' Works like TipoProcesamientoRep for user types. Internal comes first, then ", " when both
    ''' flags are set, then external. With neither flag set, the result is empty.
    ''' </summary>
    Shared Function TipoUsuarioRep(ByVal usuarioInterno As Boolean, ByVal usuarioExterno As Boolean) As String
        Dim tipoUsuario As String = ""

        If usuarioInterno Then
            tipoUsuario = My.Resources.Idioma.Interno
        End If

        If usuarioInterno And usuarioExterno Then
            tipoUsuario += ", "
        End If

        If usuarioExterno Then
            tipoUsuario += My.Resources.Idioma.Externo
        End If

        Return tipoUsuario
    End Function

    Shared Function TipoUsuario() As String
        Return My.Resources.Idioma.TipoUsuario
    End Function

    Shared Function OrigenSistema() As String
        Return My.Resources.Idioma.OrigenSistema
    End Function

    Shared Function FechaInicioDesarrollo() As String
        Return My.Resources.Idioma.FechaInicioDesarrollo
    End Function

    Shared Function DuracionProyecto() As String
        Return My.Resources.Idioma.DuracionProyecto
    End Function

    Shared Function CostoAproximado() As String
        Return My.Resources.Idioma.CostoAproximado
    End Function

    Shared Function JefeProyecto() As String
        Return My.Resources.Idioma.JefeProyecto
    End Function

    Shared Function Participantes() As String
        Return My.Resources.Idioma.Participantes
    End Function

    Shared Function Requerimientos() As String
        Return My.Resources.Idioma.Requerimientos
    End Function

    Shared Function SistemaOperativo() As String
        Return My.Resources.Idioma.SistemaOperativo
    End Function

    Shared Function BaseDatos() As String
        Return My.Resources.Idioma.BaseDatos
    End Function

    Shared Function SoftwareCliente() As String
        Return My.Resources.Idioma.SoftwareCliente
    End Function

    Shared Function SoftwareRed() As String
        Return My.Resources.Idioma.SoftwareRed
    End Function

    Shared Function TipoProcesador() As String
        Return My.Resources.Idioma.TipoProcesador
    End Function

    Shared Function MemoriaRam() As String
        Return My.Resources.Idioma.MemoriaRam
    End Function

    Shared Function EspacioDiscoDuro() As String
        Return My.Resources.Idioma.EspacioDiscoDuro
    End Function

    Shared Function Observaciones() As String
        Return My.Resources.Idioma.Observaciones
    End Function

    Shared Function Documentacion() As String
        Return My.Resources.Idioma.Documentacion
    End Function

    Shared Function DestinoInformacion() As String
        Return My.Resources.Idioma.DestinoInformacion
    End Function

    Shared Function FuenteInformacion() As String
        Return My.Resources.Idioma.FuenteInformacion
    End Function

    Shared Function DocumentacionAplicacion() As String
        Return My.Resources.Idioma.DocumentacionAplicacion
    End Function

    ''' <summary>
    ''' Runs once per processing pass because the definition's DataSource is Nothing. It fetches the
    ''' application rows for the study stored in IdEstudio.
    ''' </summary>
    Private Sub ReporteFichaTecnicaAplicacion_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource
        Dim daoCaracterizacion As AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion

        daoCaracterizacion = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio _
            (AccesoDatos.LocalizadorAccesoDatos.DaoCaracterizacion), AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion)

        ' The sender is the processing instance of the report, so binding data to it leaves the
        ' report definition unchanged.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dao = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)

        ' The first table of the query result is merged into a new table named "Table". That name
        ' must match the DataMember set below.
        Dim newDataTable = New DataTable("Table")
        newDataTable.Merge(daoCaracterizacion.ConsultarAplicacionPoridEstudioReporte(Me.IdEstudio).Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = newDataTable

    End Sub

    ''' <summary>
    ''' Builds the license footer: a fixed product prefix, the localized license label and the
    ''' company name. The name is read from column nombreEmpresa of the first row of the first table
    ''' returned by LicenciaAdquirida. An empty result throws when row 0 is read.
    ''' </summary>
    Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configEmpresa As Configuracion.IConfiguracionEmpresa
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsNombreEmpresa As DataSet

        configEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)

        dsNombreEmpresa = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsNombreEmpresa.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function

End Class
