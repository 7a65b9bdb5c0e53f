Imports System.Web.UI
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados

''' <summary>
''' Shows the buttons for the steps of stage four of a risk-management study and lets each step be
''' opened only after the step before it is finished. On every load, InicializarVariables recovers
''' the company and study ids, then CargarEstados reads each step's state from the state machine and
''' paints its button. The ids come from the query string on the first request and from two labels
''' on postbacks. CargarEstados does all its reads and updates in one database transaction. The same
''' ids feed the state queries, the parameters given to the buttons and the return link built by
''' btnVolver_Click.
''' </summary>
Public Class SeleccionControlesNecesarios
    Inherits BasePage

    ''' <summary>
    ''' Page fields do not survive between requests, so both ids are filled again on every load from
    ''' the labels set below.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
        CargarEstados()
    End Sub

    Private Sub InicializarVariables()
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If
            ' The label is set even when the parameter is missing; its text is then empty, the
            ' check further down skips it, and the id stays 0.
            lblIdEmpresa.Text = Request("IdEmpresa")
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' The study and company names are looked up only on the first request, and only
                ' when a study id was given.
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            lblIdEstudio.Text = Request("IdEstudio")

        End If
        ' Runs on every request, so postbacks such as the back button get the ids from the labels.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If

    End Sub

    ''' <summary>
    ''' Carga y dibuja los estados en la pantalla
    ''' </summary>
    Private Sub CargarEstados()
        'Revisa los estados asociados a los botones que llevan a los
        'wizards.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' An exception rolls back every state change made so far and is rethrown; the connection
        ' is closed either way.
        Try
            db.BeginTran()

            'Establece el estado position del primer paso
            If ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia( _
                 idEstudio, _
                 "MetodologiaSistemaGestionDeRiesgos", _
                 "EtapasMetodologiaGestionRiesgos", _
                 db) = EstadoPosible.en_potential Then
                ' Moves the stage from en_potential to en_position. This happens only while it is
                ' still en_potential, so in practice it runs the first time the page is opened for
                ' a study.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia( _
                     idEstudio, _
                     "MetodologiaSistemaGestionDeRiesgos", _
                     "EtapasMetodologiaGestionRiesgos", _
                     EstadoPosible.en_position, _
                     db)
            End If
            'Etapa 4 Configuracion Segura
            Dim identificarControlesNecesarios, evaluarProteccionOfrecida As EstadoPosible
            Dim evaluarControlesEnDependencias, evaluarSatisfaccionObjetivosDeControl As EstadoPosible
            Dim opinionDisenador, situacionActualProteccionOfrecida As EstadoPosible
            Dim planManejoDelRiesgoResidual, evaluacionAmenazasDespuesDeControles, reportesEtapaCuatro As EstadoPosible

            ' Every button gets the same company and study ids.
            Dim estadosParams As New Dictionary(Of String, String)
            estadosParams.Add("IdEmpresa", idEmpresa)
            estadosParams.Add("IdEstudio", idEstudio)
            'Configuracion Segura

            identificarControlesNecesarios = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "IdentificarControlesNecesarios", db)
            ' Each step button gets its state-machine step name and its current state; the first
            ' step's button is never disabled here.
            bapIdentificarControlesNecesarios.FijarEstado("IdentificarControlesNecesarios", identificarControlesNecesarios, estadosParams)

            evaluarProteccionOfrecida = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EvaluarProteccionOfrecida", db)
            bapEvaluarProteccion.FijarEstado("EvaluarProteccionOfrecida", evaluarProteccionOfrecida, estadosParams)

            ' Each later button is disabled unless the step before it is finalizado. For example,
            ' if IdentificarControlesNecesarios is en_position, EvaluarProteccion is disabled even
            ' when its own state is finished.
            If identificarControlesNecesarios <> EstadoPosible.finalizado Then
                bapEvaluarProteccion.Habilitar(False)
            End If

            evaluarControlesEnDependencias = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EvaluarControlesEnDependencias", db)
            bapControlesDependencias.FijarEstado("EvaluarControlesEnDependencias", evaluarControlesEnDependencias, estadosParams)

            If evaluarProteccionOfrecida <> EstadoPosible.finalizado Then
                bapControlesDependencias.Habilitar(False)
            Else
                'Si se habilita volvemos a hacer el copiado
                Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance()
                ' When the protection evaluation is finished, the per-threat control flags are
                ' recalculated inside the same transaction on every load of the page, not only the
                ' first time.
                gestor.ActualizacionDeTieneControlPorAmenaza(idEstudio, db)

            End If
            evaluarSatisfaccionObjetivosDeControl = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EvaluarSatisfaccionObjetivosDeControl", db)
            bapEvaluarSatisfaccion.FijarEstado("EvaluarSatisfaccionObjetivosDeControl", evaluarSatisfaccionObjetivosDeControl, estadosParams)

            If evaluarControlesEnDependencias <> EstadoPosible.finalizado Then
                bapEvaluarSatisfaccion.Habilitar(False)
            End If

            opinionDisenador = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "OpinionDisenador", db)
            bapOpinionDiseñador.FijarEstado("OpinionDisenador", opinionDisenador, estadosParams)

            If evaluarSatisfaccionObjetivosDeControl <> EstadoPosible.finalizado Then
                bapOpinionDiseñador.Habilitar(False)
            End If

            situacionActualProteccionOfrecida = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "SituacionActualProteccionOfrecida", db)
            bapSituacionActual.FijarEstado("SituacionActualProteccionOfrecida", situacionActualProteccionOfrecida, estadosParams)

            If opinionDisenador <> EstadoPosible.finalizado Then
                bapSituacionActual.Habilitar(False)
            End If

            planManejoDelRiesgoResidual = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "PlanManejoDelRiesgoResidual", db)
            bapPlanManejoRiesgo.FijarEstado("PlanManejoDelRiesgoResidual", planManejoDelRiesgoResidual, estadosParams)

            If situacionActualProteccionOfrecida <> EstadoPosible.finalizado Then
                bapPlanManejoRiesgo.Habilitar(False)
            End If

            evaluacionAmenazasDespuesDeControles = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EvaluacionAmenazasDespuesDeControles", db)
            bapEvaluacionAmenazas.FijarEstado("EvaluacionAmenazasDespuesDeControles", evaluacionAmenazasDespuesDeControles, estadosParams)

            If planManejoDelRiesgoResidual <> EstadoPosible.finalizado Then
                bapEvaluacionAmenazas.Habilitar(False)
            End If

            reportesEtapaCuatro = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ReportesEtapaCuatro", db)
            bapReportes.FijarEstado("ReportesEtapaCuatro", reportesEtapaCuatro, estadosParams)

            ' Only the reports button is also enabled explicitly; the other buttons keep whatever
            ' enabled state they already had when their predecessor is finished.
            If evaluacionAmenazasDespuesDeControles <> EstadoPosible.finalizado Then
                bapReportes.Habilitar(False)
            Else
                bapReportes.Habilitar(True)
            End If

            ' The commit makes both the en_position update and the per-threat recalculation
            ' permanent.
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the names from the first row of the loaded study; an empty result would fail on the
    ''' index 0 access.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim servicioSGRE1 As ISistemaGestionRiesgosEtapaUno _
            = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = servicioSGRE1.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Both ids here were restored from the labels during this postback, so the return page
        ' gets the same company and study.
        Response.Redirect("PaginaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
End Class
