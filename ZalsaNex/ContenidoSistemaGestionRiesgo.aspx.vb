Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Comunes

Imports Com.Alvozo.LogicaNegocio.FachadaEstudio
Imports Com.Alvozo.LogicaNegocio

Imports Com.Alvozo.Core
Imports Com.Alvozo.Core.Institucional
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocioImpl.FachadaEstudio

''' <summary>
''' Builds a risk-management study's stage panel: it reads each stage's state from the state machine
''' and disables every stage whose prerequisite stage has not finished. On the first request,
''' Page_Load checks the user's profile, then InicializarVariables takes the company, study and
''' study-type ids from the request into the fields and copies them into labels, and only then does
''' CargarEstados read the states, because it needs those ids. A new page instance is built for each
''' request, so the fields start at zero on postbacks. InicializarVariables then refills them from
''' the labels, which is how btnVolver_Click recovers the company id. All state reads, plus one
''' possible state update, share a single database transaction.
''' </summary>
Public Class PaginaSGR
	Inherits BasePage

    Public idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idTipoEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            ValidarParametrosDeUsuario()
            InicializarVariables()
            CargarEstados()
        End If
    End Sub

    Private Sub InicializarVariables()
        If Not IsPostBack Then
            ' Request(...) searches the query string, form, cookies and server variables.
            ' Assigning the string converts it to Integer, so a non-numeric value throws, and a
            ' missing one leaves the field at zero.
            If Not IsNothing(Request("IdEmpresa")) Then idEmpresa = Request("IdEmpresa")
            ' The raw request value is kept in the label so that later postbacks, which skip this
            ' branch, can rebuild the fields from it.
            lblIdEmpresa.Text = Request("IdEmpresa")
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")

                ' The study's and company's names are only loaded when a study id was supplied.
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            lblIdEstudio.Text = Request("IdEstudio")
            If Not IsNothing(Request("IdTipoEstudio")) Then idTipoEstudio = Request("IdTipoEstudio")
            lblIdTipoEstudio.Text = Request("IdTipoEstudio")
        End If
        ' On postbacks these three lines are the only source of the ids. An empty label leaves the
        ' field at its default of zero.
        If lblIdEmpresa.Text <> "" Then idEmpresa = lblIdEmpresa.Text
        If lblIdEstudio.Text <> "" Then idEstudio = lblIdEstudio.Text
        If lblIdTipoEstudio.Text <> "" Then idTipoEstudio = lblIdTipoEstudio.Text
    End Sub

    Private Sub CargarEstados()
        ' One connection serves every state read and the update below, so they all join the same
        ' transaction.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try
            ' The transaction lets the optional Pendiente-to-EnProceso update commit together with
            ' the reads, or roll back if any later step throws.
            db.BeginTran()
            Dim proceso As String = "MetodologiaSistemaGestionDeRiesgos"
            Dim subproceso As String = "CaracterizacionEstudioA"

            Dim estado = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, _
                                                                           proceso, _
                                                                           subproceso, _
                                                                           db)

            ' Opening the page counts as starting the characterization subprocess: a Pendiente
            ' instance becomes EnProceso, and any other state is left unchanged.
            If estado = EstadoPosible.Pendiente Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, proceso, subproceso, _
                                                                    EstadoPosible.EnProceso, db)
            End If

            ' The same company and study ids, converted to strings, are handed to every stage
            ' control below.
            Dim parametros As New Dictionary(Of String, String)()
            parametros.Add("IdEmpresa", idEmpresa)
            parametros.Add("IdEstudio", idEstudio)

            Dim estadoEstablecerMarcoReferencia = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, _
                                                                                       proceso, _
                                                                                       "EstablecerMarcoReferencia", _
                                                                                       db)
            ' Each stage name passed to FijarEstado is the same subprocess name used for that
            ' stage's state lookup.
            bapEstablecerMarcoReferencia.FijarEstado("EstablecerMarcoReferencia", estadoEstablecerMarcoReferencia, parametros)

            Dim estadoValorarRiesgosPotenciales = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, _
                                                                                       proceso, _
                                                                                       "ValorarRiesgosPotenciales", _
                                                                                       db)

            bapValorarRiesgosPotenciales.FijarEstado("ValorarRiesgosPotenciales", estadoValorarRiesgosPotenciales, parametros)

            ' ValorarRiesgosPotenciales depende del estado de EstablecerMarcoReferencia
            If (estadoEstablecerMarcoReferencia <> EstadoPosible.Finalizado) Then
                ' Each stage is gated on its predecessor, not on its own state. For example, if
                ' EstablecerMarcoReferencia is EnProceso, ValorarRiesgosPotenciales is disabled
                ' even when its own state is Finalizado.
                bapValorarRiesgosPotenciales.Habilitar(False)
            End If


            '' ElaborarMapaDeRiesgos depende del estado de ValorarRiesgosPotenciales
            Dim estadoElaborarMapaDeRiesgos = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, _
                                                                           proceso, _
                                                                           "ElaborarMapaDeRiesgos", _
                                                                           db)

            bapElaborarMapaDeRiesgos.FijarEstado("ElaborarMapaDeRiesgos", estadoElaborarMapaDeRiesgos, parametros)

            ' ElaborarMapaDeRiesgos stays disabled until ValorarRiesgosPotenciales is Finalizado.
            If (estadoValorarRiesgosPotenciales <> EstadoPosible.Finalizado) Then
                bapElaborarMapaDeRiesgos.Habilitar(False)
            End If

            '' SeleccionControlesNecesarios depende del estado de ElaborarMapaDeRiesgos
            Dim estadoSeleccionControlesNecesarios = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, _
                                                                           proceso, _
                                                                           "SeleccionControlesNecesarios", _
                                                                           db)

            bapSeleccionControlesNecesarios.FijarEstado("SeleccionControlesNecesarios", estadoSeleccionControlesNecesarios, parametros)

            ' SeleccionControlesNecesarios stays disabled until ElaborarMapaDeRiesgos is
            ' Finalizado.
            If (estadoElaborarMapaDeRiesgos <> EstadoPosible.Finalizado) Then
                bapSeleccionControlesNecesarios.Habilitar(False)
            End If

            '' DefinirEspecificacionesParaImplantarControles depende del estado de SeleccionControlesNecesarios
            Dim estadoDefinirEspecificacionesParaImplantarControles = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, _
                                                                           proceso, _
                                                                           "DefinirEspecificacionesParaImplantarControles", _
                                                                           db)

            bapDefinirEspecificacionesParaImplantarControles.FijarEstado("DefinirEspecificacionesParaImplantarControles", estadoDefinirEspecificacionesParaImplantarControles, parametros)

            ' This is the only stage that is also explicitly enabled when its predecessor is
            ' Finalizado. For the other stages, the enabled state after FijarEstado is left as
            ' that call set it.
            If (estadoSeleccionControlesNecesarios <> EstadoPosible.Finalizado) Then
                bapDefinirEspecificacionesParaImplantarControles.Habilitar(False)
            Else
                bapDefinirEspecificacionesParaImplantarControles.Habilitar(True)
            End If

            '' ElaborarGuiasAutocontrol depende del estado de SeleccionControlesNecesarios
            Dim estadoElaborarGuiasAutocontrol = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, _
                                                                           proceso, _
                                                                           "ElaborarGuiasAutocontrol", _
                                                                           db)

            bapElaborarGuiasAutocontrol.FijarEstado("ElaborarGuiasAutocontrol", estadoElaborarGuiasAutocontrol, parametros)

            ' ElaborarGuiasAutocontrol is gated on SeleccionControlesNecesarios, not on
            ' DefinirEspecificacionesParaImplantarControles, so both stages open together once
            ' controls are selected.
            If (estadoSeleccionControlesNecesarios <> EstadoPosible.Finalizado) Then
                bapElaborarGuiasAutocontrol.Habilitar(False)
            End If

            '' MonitoreoRiesgo depende del estado de ElaborarGuiasAutocontrol
            Dim estadoMonitoreoRiesgo = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, _
                                                                           proceso, _
                                                                           "MonitoreoRiesgo", _
                                                                           db)

            bapMonitoreoRiesgo.FijarEstado("MonitoreoRiesgo", estadoMonitoreoRiesgo, parametros)

            ' MonitoreoRiesgo waits on ElaborarGuiasAutocontrol only, regardless of the
            ' specifications stage.
            If (estadoElaborarGuiasAutocontrol <> EstadoPosible.Finalizado) Then
                bapMonitoreoRiesgo.Habilitar(False)
            End If

            '' GenerarManualAdminriesgos depende del estado de MonitoreoRiesgo
            Dim estadoGenerarManualAdminriesgos = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, _
                                                                           proceso, _
                                                                           "GenerarManualAdminriesgos", _
                                                                           db)

            bapGenerarManualAdminriesgos.FijarEstado("GenerarManualAdminriesgos", estadoGenerarManualAdminriesgos, parametros)

            ' The final stage, GenerarManualAdminriesgos, opens only after MonitoreoRiesgo is
            ' Finalizado. For some profiles it is already hidden by ValidarParametrosDeUsuario.
            If (estadoMonitoreoRiesgo <> EstadoPosible.Finalizado) Then
                bapGenerarManualAdminriesgos.Habilitar(False)
            End If

            ' The commit happens only after every control has been set, so a failure anywhere
            ' above undoes the state update.
            db.CommitTran()
        Catch ex As Exception
            ' After rolling back, the exception is rethrown so the page request still fails
            ' visibly.
            db.RollbackTran()
            Throw ex
        Finally
            ' The connection is closed on both the success path and the failure path.
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The first row of the loaded study supplies both labels. An empty result throws when row 0 is
    ''' read.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim SistemaGestionEstudioUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudios As DsEstudio = SistemaGestionEstudioUno.CargarEstudio(idEstudio)

        lblNombreEstudio.Text = dsEstudios.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudios.TblEstudio(0).nombreEmpresa
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The fields are zero on this postback, so they must be rebuilt from the labels before the
        ' return URL is built. With an empty label, the URL ends in IdEmpresa=0.
        InicializarVariables()
        Response.Redirect("../Configuracion/ListarEstudios.aspx?IdEmpresa=" & idEmpresa)
    End Sub

#Region " Validar permisos de usuario "
    Private Sub ValidarParametrosDeUsuario()
        ' The session object is cast directly. If it is missing, reading IdPerfil throws before
        ' any stage is loaded.
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Select Case sesion.IdPerfil
            ' Users with profile 2, 4 or 8 never see the manual-generation stage. Every other
            ' profile leaves its visibility unchanged.
            Case 2, 4, 8
                Me.bapGenerarManualAdminriesgos.Visible = False
            Case Else
        End Select
    End Sub
#End Region

End Class
