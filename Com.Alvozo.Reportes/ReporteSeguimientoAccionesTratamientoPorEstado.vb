' Defines a Telerik report that follows treatment actions by state for one general improvement
' plan. Setting IdEmpresa or IdEstudio writes the value into the report parameter of the same
' name, while IdPlanMejoramientoGeneral is only kept in a field until the NeedDataSource handler
' reads it. The shared functions are meant to be called from report expressions: most return
' localized labels from the Idioma resources, and a few look up the company name, study name or
' license text through service locators. Set IdPlanMejoramientoGeneral before the report is
' processed; otherwise the query runs with 0.
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ReporteSeguimientoAccionesTratamientoPorEstado
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Backing fields for the three identifiers; each defaults to 0 until its property is set.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idEstudio As Integer
    Private _idPlanMejoramientoGeneral As Integer

    ''' <summary>
    ''' Leaving DataSource as Nothing lets Telerik raise NeedDataSource at processing time, so data
    ''' is loaded only then, using the current IdPlanMejoramientoGeneral.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        'Anula la fuente de datos de reporte
        Me.DataSource = Nothing
    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            'Inicializa el nombre de la Empresa
            InicializarEmpresa(Value)
            ' The parameter is written before the field, so a failure while setting the parameter
            ' leaves the old IdEmpresa value in place.
            _idEmpresa = Value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns Object. It expects CargarEmpresa to return at
    ''' least one tblEmpresa row and reads the name from the first row.
    ''' </summary>
    Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim daoRegistroEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = daoRegistroEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Label functions like this one read the Idioma resources each time they are called, so the
    ''' text follows the resource culture active during rendering.
    ''' </summary>
    Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal Value As Integer)
            'Inicializa el nombre del Estudio
            InicializarEstudio(Value)
            _idEstudio = Value
        End Set
    End Property

    Public Property IdPlanMejoramientoGeneral() As Integer
        Get
            Return _idPlanMejoramientoGeneral
        End Get
        Set(ByVal Value As Integer)
            ' Unlike the other two identifiers, this value is not copied to a report parameter;
            ' only the NeedDataSource handler uses it.
            _idPlanMejoramientoGeneral = Value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Works like NombreEmpresaActual, but through the stage-one risk service, and takes the name
    ''' from the first TblEstudio row.
    ''' </summary>
    Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim dsEstudio As DsEstudio
        Dim estudioRiesgos As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = estudioRiesgos.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function

    ''' <summary>
    ''' Titulo del Reporte, básicamente para presentarlo en otros Idiomas
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Titulo() As String
        Return My.Resources.Idioma.ReporteSeguimientoAccionesTratamientoPorEstado
    End Function

    Public Shared Function AccionTratamiento() As String
        Return My.Resources.Idioma.AccionTratamiento
    End Function

    Public Shared Function Comentario() As String
        Return My.Resources.Idioma.Comentario
    End Function

    Public Shared Function EfectividadAT() As String
        Return My.Resources.Idioma.EfectividadAT
    End Function

    Public Shared Function EstadoRiesgo() As String
        Return My.Resources.Idioma.EstadoRiesgo
    End Function

    Public Shared Function Debilidades() As String
        Return My.Resources.Idioma.Debilidades
    End Function

    Public Shared Function Estado() As String
        Return My.Resources.Idioma.Estado
    End Function

    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    Public Shared Function Evaluacion() As String
        Return My.Resources.Idioma.Evaluacion
    End Function

    Public Shared Function CostoBeneficio() As String
        Return My.Resources.Idioma.CostoBeneficio
    End Function

    Public Shared Function Mezcla() As String
        Return My.Resources.Idioma.Mezcla
    End Function

    ''' <summary>
    ''' Turns a boolean criterion into localized text: True gives SiCumple and False gives NoCumple.
    ''' </summary>
    Public Shared Function Cumple(ByVal criterio As Boolean) As String
        If criterio = True Then
            Return My.Resources.Idioma.SiCumple
        Else
            Return My.Resources.Idioma.NoCumple
        End If
    End Function

    ''' <summary>
    ''' Same pattern as Cumple, with Razonable for True and NoRazonable for False.
    ''' </summary>
    Public Shared Function Costo(ByVal criterio As Boolean) As String
        If criterio = True Then
            Return My.Resources.Idioma.Razonable
        Else
            Return My.Resources.Idioma.NoRazonable
        End If
    End Function

    ''' <summary>
    ''' Binds data to the processing instance passed as sender, not to the report definition, so the
    ''' definition keeps DataSource as Nothing.
    ''' </summary>
    Private Sub ReporteSeguimientoAccionesTratamientoPorEstado_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

        Dim currentProcessingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim dataTable As New DataTable("Table")
        ' Only the first table of the returned DataSet is merged, into a new table named "Table".
        ' DataMember must match that name for the report to find its rows.
        dataTable.Merge(daoEstudioAmenazaControl.ReporteSeguimientoAccionesTratamientoPorEstado(IdPlanMejoramientoGeneral).Tables(0))
        currentProcessingReport.DataMember = "Table"
        currentProcessingReport.DataSource = dataTable
    End Sub

    ''' <summary>
    ''' Builds a fixed product prefix, then the localized Licencia label, then nombreEmpresa from
    ''' the first row that LicenciaAdquirida returns for the company.
    ''' </summary>
    Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim daoConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa = New DaoEmpresa
        Dim ds As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
