#Region "IMPORTS"

Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR
#End Region

''' <summary>
''' Facade over the GestorSGR managers. It keeps no fields. Each method obtains its manager
''' through getInstance on every call and forwards its arguments unchanged. No method catches
''' exceptions, so a failure inside a manager reaches the caller as thrown. No method checks
''' call order either, so sequences such as loading the current monitoring before opening a new
''' one are left to the caller.
''' </summary>
Public Class SistemaGestionRiesgosEtapaSiete
    Implements ISistemaGestionRiesgosEtapaSiete

    ''' <summary>
    ''' Empty constructor. With no fields to set, every instance behaves the same.
    ''' </summary>
    Sub New()

    End Sub

    ''' <summary>
    ''' Loads the current monitoring of a study through GestorMonitoreoRiesgos. The DsMonitoreo it
    ''' returns is the type AbrirNuevoMonitoreo takes, so a caller can pass this result straight on
    ''' instead of building the dataset by hand.
    ''' </summary>
    Public Function CargarMonitoreoActual(ByVal idEstudio As Integer) As DsMonitoreo Implements ISistemaGestionRiesgosEtapaSiete.CargarMonitoreoActual
        Dim gestor As GestorMonitoreoRiesgos
        gestor = GestorMonitoreoRiesgos.getInstance
        ' Whatever the manager returns, Nothing included, goes back to the caller with no check on
        ' whether the study has a monitoring at all.
        Return gestor.CargarMonitoreoActual(idEstudio)
    End Function

    ''' <summary>
    ''' Takes a DsMonitoreo, the type CargarMonitoreoActual returns. The Integer result comes
    ''' straight from the manager.
    ''' </summary>
    Public Function AbrirNuevoMonitoreo(ByVal monitoreoActual As DsMonitoreo) As Integer Implements ISistemaGestionRiesgosEtapaSiete.AbrirNuevoMonitoreo
        Dim gestor As GestorMonitoreoRiesgos
        gestor = GestorMonitoreoRiesgos.getInstance
        ' monitoreoActual is forwarded as received, with no null check and no test that it came
        ' from CargarMonitoreoActual.
        Return gestor.AbrirNuevoMonitoreo(monitoreoActual)
    End Function

    ''' <summary>
    ''' Saves a DsEstudioOficina through GestorEstudioOficina. As a Sub it returns nothing, so the
    ''' caller gets no saved id or row count from this call. The same manager also serves
    ''' ActualizarSeleccionImprimirDeEstudioOficina, which takes the same dataset type.
    ''' </summary>
    Public Sub GuardarEstudioOficina(ByVal estudioAreaOficina As DsEstudioOficina) Implements ISistemaGestionRiesgosEtapaSiete.GuardarEstudioOficina
        Dim gestor As GestorEstudioOficina
        gestor = GestorEstudioOficina.getInstance
        ' The dataset goes to the manager untouched. This facade does no validation or merging of
        ' rows.
        gestor.GuardarEstudioOficina(estudioAreaOficina)
    End Sub


    ''' <summary>
    ''' First of the four SAPE grouping queries: area, office, category and scenario. All four go to
    ''' GestorEstudioAmenaza and return DsEstudioAmenaza. Each takes the id of its own grouping
    ''' level, here idEstudioArea, so the caller chooses the grouping by choosing the method.
    ''' </summary>
    Public Function ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorArea(ByVal idEstudioArea As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorArea
        Dim gestorAmenazasEstudio As GestorEstudioAmenaza
        gestorAmenazasEstudio = GestorEstudioAmenaza.getInstance
        ' The area id is the only input. No study or monitoring id travels with it, so any link to
        ' the current monitoring has to be resolved inside the manager.
        Return gestorAmenazasEstudio.ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorArea(idEstudioArea)
    End Function

    ''' <summary>
    ''' Ids for different records (idEstudio, idEstudioArea, idEstudioOficina, idOficina,
    ''' idMonitoreo) are all Integer. Passing one kind where another is expected compiles
    ''' without warning here or in the methods below.
    ''' </summary>
    Public Function ConsultarOficinasPertenecientesAlMonitoreoActual(ByVal idEstudio As Integer, ByVal idMonitoreoActual As Integer) As DsEstudioOficina Implements ISistemaGestionRiesgosEtapaSiete.ConsultarOficinasPertenecientesAlMonitoreoActual
        Dim gestor As GestorEstudioOficina
        gestor = GestorEstudioOficina.getInstance
        ' Study id first and current monitoring id second, the same order the parameters are
        ' declared in.
        Return gestor.ConsultarOficinasPertenecientesAlMonitoreoActual(idEstudio, idMonitoreoActual)
    End Function


    ''' <summary>
    ''' Office level of the SAPE grouping queries. The idEstudioOficina it takes is also the key for
    ''' ConsultarAmenazasPorOficinaParaCeldaSemaforoSAPEMonitoreo and
    ''' ConsultarPromedioMonitoreoPEPorOficina, so one office id can drive all three queries.
    ''' </summary>
    Public Function ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorOficina
        Dim gestor As GestorEstudioAmenaza
        gestor = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorOficina(idEstudioOficina)
    End Function

    ''' <summary>
    ''' valorRiesgoInherente and valorProteccion are both Integer and reach the manager in this
    ''' order, so swapping them compiles without warning. The office, category and scenario
    ''' variants below take the same pair in the same order.
    ''' </summary>
    Public Function ConsultarAmenazasPorAreaParaCeldaSemaforoSAPEMonitoreo(ByVal idEstudioArea As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAmenazasPorAreaParaCeldaSemaforoSAPEMonitoreo
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' No range check is applied to the risk or protection value, so any Integer, zero or
        ' negative included, reaches the manager as the cell coordinates.
        Return gestor.ConsultarAmenazasPorAreaParaCeldaSemaforoSAPEMonitoreo(idEstudioArea, valorRiesgoInherente, valorProteccion)
    End Function

    ''' <summary>
    ''' Office variant of the traffic-light cell query. Apart from keying on idEstudioOficina
    ''' instead of idEstudioArea, it matches the area version. Example: office 12, inherent risk 3,
    ''' protection 2 reaches the manager as (12, 3, 2).
    ''' </summary>
    Public Function ConsultarAmenazasPorOficinaParaCeldaSemaforoSAPEMonitoreo(ByVal idEstudioOficina As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAmenazasPorOficinaParaCeldaSemaforoSAPEMonitoreo
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarAmenazasPorOficinaParaCeldaSemaforoSAPEMonitoreo(idEstudioOficina, valorRiesgoInherente, valorProteccion)
    End Function


    ''' <summary>
    ''' Takes a monitoring id, not a study id, unlike
    ''' ConsultarOficinasPertenecientesAlMonitoreoActual above.
    ''' </summary>
    Public Function ConsultarAreasOficinasParaMonitoreo(ByVal idMonitoreo As Integer) As DsEstudioOficina Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAreasOficinasParaMonitoreo
        Dim gestor As GestorEstudioOficina
        gestor = GestorEstudioOficina.getInstance
        ' The result has the same DsEstudioOficina type as
        ' ConsultarOficinasPertenecientesAlMonitoreoActual, so the same dataset handling works for
        ' both.
        Return gestor.ConsultarAreasOficinasParaMonitoreo(idMonitoreo)
    End Function

    ''' <summary>
    ''' Reads guide threats for one office study through GestorGuiaAutoaseguramientoControl. It is
    ''' the only method here that returns DsEstudioAmenazaOficina.
    ''' ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenaza narrows the same office to a
    ''' single threat.
    ''' </summary>
    Public Function ConsultarAmenazasDeGuiaPorIdEstudioOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenazaOficina Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAmenazasDeGuiaPorIdEstudioOficina
        Dim gestor As GestorGuiaAutoaseguramientoControl
        gestor = GestorGuiaAutoaseguramientoControl.getInstance
        Return gestor.ConsultarAmenazasDeGuiaPorIdEstudioOficina(idEstudioOficina)
    End Function

    ''' <summary>
    ''' Looks up area and office names by idEstudioOficina through GestorEstudioOficina. The result
    ''' is a full DsEstudioOficina rather than two strings, so the caller reads the names from its
    ''' rows.
    ''' </summary>
    Public Function ConsultarNombresAreaYOficina(ByVal idEstudioOficina As Integer) As DsEstudioOficina Implements ISistemaGestionRiesgosEtapaSiete.ConsultarNombresAreaYOficina
        Dim gestor As GestorEstudioOficina = GestorEstudioOficina.getInstance
        Return gestor.ConsultarNombresAreaYOficina(idEstudioOficina)
    End Function

    ''' <summary>
    ''' Office id first, then threat id, both Integer, so a swap compiles without warning. The
    ''' DsGuiaAutoaseguramientoControl it returns is the type
    ''' GuardarEvaluacionMonitoreoCumplimientoPorAmenaza accepts, which allows a read, edit and save
    ''' cycle.
    ''' </summary>
    Public Function ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenaza(ByVal idEstudioOficina As Integer, ByVal idEstudioAmenaza As Integer) As DsGuiaAutoaseguramientoControl Implements ISistemaGestionRiesgosEtapaSiete.ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenaza
        Dim gestor As GestorGuiaAutoaseguramientoControl = GestorGuiaAutoaseguramientoControl.getInstance
        Return gestor.ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenaza(idEstudioOficina, idEstudioAmenaza)
    End Function

    ''' <summary>
    ''' Saves the compliance evaluation as a whole dataset. The per-answer alternative is
    ''' GuardarRespuestaDePreguntaGuia, which takes single values instead.
    ''' </summary>
    Public Sub GuardarEvaluacionMonitoreoCumplimientoPorAmenaza(ByVal dsGuiaAutoaseguramiento As DsGuiaAutoaseguramientoControl) Implements ISistemaGestionRiesgosEtapaSiete.GuardarEvaluacionMonitoreoCumplimientoPorAmenaza
        Dim gestor As GestorGuiaAutoaseguramientoControl = GestorGuiaAutoaseguramientoControl.getInstance
        gestor.GuardarEvaluacionMonitoreoCumplimientoPorAmenaza(dsGuiaAutoaseguramiento)
    End Sub

    ''' <summary>
    ''' The current monitoring id travels with the study id, and actualizarEstado is forwarded
    ''' as given. This class reads no flag itself, and the same holds for every other method
    ''' taking actualizarEstado.
    ''' </summary>
    Public Function ConsultarPerfilRiesgoMonitoreoPorCategoria(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean, ByVal idMonitoreoActual As Integer) As DsRiesgoAmenazaEstudio Implements ISistemaGestionRiesgosEtapaSiete.ConsultarPerfilRiesgoMonitoreoPorCategoria
        Dim gestor As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
        ' The flag sits between the two ids, so the order is study, flag, monitoring. The ids
        ' cannot be swapped silently with the flag, but they can be swapped with each other.
        Return gestor.ConsultarPerfilRiesgoMonitoreoPorCategoria(idEstudio, actualizarEstado, idMonitoreoActual)
    End Function

    ''' <summary>
    ''' Takes only the study id. It names no monitoring, unlike
    ''' ConsultarPerfilRiesgoMonitoreoPorCategoria above.
    ''' </summary>
    Public Function ActualizarPerfilRiesgoMonitoreoPorCategoria(ByVal idEstudio As Integer) As DsRiesgoAmenazaEstudio Implements ISistemaGestionRiesgosEtapaSiete.ActualizarPerfilRiesgoMonitoreoPorCategoria
        ' No As clause here. With Option Infer on, the variable takes the type getInstance
        ' returns. Under Option Infer off it would be Object and the call would be late-bound. The
        ' same form appears in many methods below.
        Dim gestor = GestorEstudioRiesgoAmenaza.getInstance
        Return gestor.ActualizarPerfilRiesgoMonitoreoPorCategoria(idEstudio)
    End Function
    ''' <summary>
    ''' Scenario counterpart of the category profile update. It goes through GestorEstudioEscenario
    ''' instead of GestorEstudioRiesgoAmenaza and returns DsEstudioEscenario. Like the category
    ''' version it takes only the study id.
    ''' </summary>
    Public Function ActualizarPerfilRiesgoMonitoreoPorEscenario(ByVal idEstudio As Integer) As DsEstudioEscenario Implements ISistemaGestionRiesgosEtapaSiete.ActualizarPerfilRiesgoMonitoreoPorEscenario
        Dim gestor As GestorEstudioEscenario = GestorEstudioEscenario.getInstance
        Return gestor.ActualizarPerfilRiesgoMonitoreoPorEscenario(idEstudio)
    End Function

    ''' <summary>
    ''' Goes through GestorEstudioCategoriaRiesgo rather than GestorEstudioAmenaza, yet returns
    ''' DsEstudioAmenaza, the type of the SAPE and average queries. It is keyed on
    ''' idEstudioCategoria.
    ''' </summary>
    Public Function ConsultarDatosMonitoreoDeAmenazaPorCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarDatosMonitoreoDeAmenazaPorCategoria
        Dim gestor As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
        Return gestor.ConsultarDatosMonitoreoDeAmenazaPorCategoria(idEstudioCategoria)
    End Function

    ''' <summary>
    ''' Takes company, study and monitoring ids in that order, the same order used by the plan
    ''' and mitigation queries below.
    ''' </summary>
    Public Function ConsultarAmenazasDeMonitoreoConPEMayorDeUno(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAmenazasDeMonitoreoConPEMayorDeUno
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' The three ids pass through unchanged in declared order.
        Return gestor.ConsultarAmenazasDeMonitoreoConPEMayorDeUno(idEmpresa, idEstudio, idMonitoreo)
    End Function

    ''' <summary>
    ''' Saves a DsPlanMejoramientoAmenaza through GestorPlanManejoRiesgo. It is the only method here
    ''' taking that type, and nothing comes back to confirm the save.
    ''' </summary>
    Public Sub GuardarPlanMejoramientoMonitoreoAmenaza(ByVal planMejoramientoAmenaza As DsPlanMejoramientoAmenaza) Implements ISistemaGestionRiesgosEtapaSiete.GuardarPlanMejoramientoMonitoreoAmenaza
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        gestor.GuardarPlanMejoramientoMonitoreoAmenaza(planMejoramientoAmenaza)
    End Sub

    ''' <summary>
    ''' Study id first, plan id second, the order ConsultarAmenazasSinControles also uses.
    ''' </summary>
    Public Function ConsultarAmenazasParaActualizarPlanMejoramientoAmenazaMonitoreo(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAmenazasParaActualizarPlanMejoramientoAmenazaMonitoreo
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        Return gestor.ConsultarAmenazasParaActualizarPlanMejoramientoAmenazaMonitoreo(idEstudio, idPlanMejoramientoGeneral)

    End Function

    ''' <summary>
    ''' The manager method has a different name,
    ''' ConsultarAmenazasQueRequierenPlanMitigacionRiesgo. Search for that name when tracing the
    ''' call.
    ''' </summary>
    Public Function ConsultarAmenazasQueRequierenMitigacionDelRiesgo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAmenazasQueRequierenMitigacionDelRiesgo
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        ' Five arguments in order: company, study, monitoring, plan, flag.
        ' ConsultarAmenazasQueRequierenPlanMejoramientoPlanearSeguimiento uses the same list and
        ' the same manager.
        Return gestor.ConsultarAmenazasQueRequierenPlanMitigacionRiesgo(idEmpresa, idEstudio, idMonitoreo, idPlanMejoramientoGeneral, actualizarEstado)
    End Function

    ''' <summary>
    ''' Five Integer ids go to GestorEstudioAmenaza in order: company, study, monitoring, threat,
    ''' scenario. The first three follow the order of the plan queries. Because every one is
    ''' Integer, a misplaced id still compiles.
    ''' </summary>
    Public Function ConsultarValorProteccionAmenazaEnMonitoreo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarValorProteccionAmenazaEnMonitoreo
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarValorProteccionAmenazaEnMonitoreo(idEmpresa, idEstudio, idMonitoreo, idEstudioAmenaza, idEstudioEscenario)
    End Function

    ''' <summary>
    ''' Fetches a single guide row by idGuia through GestorGuiaAutoaseguramientoControl, returned as
    ''' a DsGuiaAutoaseguramientoControl rather than a scalar.
    ''' </summary>
    Public Function ConsultarFilaGuiaPoridGuia(ByVal idGuia As Integer) As DsGuiaAutoaseguramientoControl Implements ISistemaGestionRiesgosEtapaSiete.ConsultarFilaGuiaPoridGuia
        Dim gestorGuiaAutoaseguramiento As GestorGuiaAutoaseguramientoControl = GestorGuiaAutoaseguramientoControl.getInstance
        Return gestorGuiaAutoaseguramiento.ConsultarFilaGuiaPoridGuia(idGuia)
    End Function

    ''' <summary>
    ''' First of nine methods here that use GestorMotivoIncumplimiento. This one filters by guide
    ''' then monitoring, so the same guide id can yield different reasons in different monitorings.
    ''' </summary>
    Public Function ConsultarMotivosPorIdGuiaAndIdMonitoreo(ByVal idGuia As Integer, ByVal idMonitoreo As Integer) As DsMotivoIncumplimiento Implements ISistemaGestionRiesgosEtapaSiete.ConsultarMotivosPorIdGuiaAndIdMonitoreo
        Dim gestor As GestorMotivoIncumplimiento = GestorMotivoIncumplimiento.getInstance
        Return gestor.ConsultarMotivosPorIdGuiaAndIdMonitoreo(idGuia, idMonitoreo)
    End Function

    ''' <summary>
    ''' Deletes a reason by its own id. Relations from guide rows to reasons are removed separately
    ''' by EliminarRelacionConMotivoIncumplimiento, which takes a guide row and monitoring id
    ''' instead.
    ''' </summary>
    Public Sub EliminarMotivoIncumplimiento(ByVal idMotivoIncumplimiento As Integer) Implements ISistemaGestionRiesgosEtapaSiete.EliminarMotivoIncumplimiento
        Dim gestor As GestorMotivoIncumplimiento = GestorMotivoIncumplimiento.getInstance
        gestor.EliminarMotivoIncumplimiento(idMotivoIncumplimiento)
    End Sub

    ''' <summary>
    ''' Saves the office-to-reason relation from a DsMotivoIncumplimiento.
    ''' GuardarMotivoIncumplimiento takes the same type, so the method name, not the argument type,
    ''' selects which record is written.
    ''' </summary>
    Public Sub GuardarRelacionOficinaMotivoIncumplimiento(ByVal dsMotivo As DsMotivoIncumplimiento) Implements ISistemaGestionRiesgosEtapaSiete.GuardarRelacionOficinaMotivoIncumplimiento
        Dim gestor As GestorMotivoIncumplimiento = GestorMotivoIncumplimiento.getInstance
        gestor.GuardarRelacionOficinaMotivoIncumplimiento(dsMotivo)
    End Sub

    ''' <summary>
    ''' The answer is given as separate values: guide id, company answer id and free-text comment.
    ''' comentario is forwarded with no trimming or length check.
    ''' </summary>
    Public Sub GuardarRespuestaDePreguntaGuia(ByVal idGuia As Integer, ByVal idRespuestaEmpresa As Integer, ByVal comentario As String) Implements ISistemaGestionRiesgosEtapaSiete.GuardarRespuestaDePreguntaGuia
        Dim gestor As GestorGuiaAutoaseguramientoControl = GestorGuiaAutoaseguramientoControl.getInstance
        gestor.GuardarRespuestaDePreguntaGuia(idGuia, idRespuestaEmpresa, comentario)
    End Sub

    ''' <summary>
    ''' Loads one reason by id. Together with GuardarMotivoIncumplimiento it allows a load, edit and
    ''' save round trip on the same dataset type.
    ''' </summary>
    Public Function CargarMotivoIncumplimiento(ByVal idMotivoIncumplimiento As Integer) As DsMotivoIncumplimiento Implements ISistemaGestionRiesgosEtapaSiete.CargarMotivoIncumplimiento
        Dim gestor As GestorMotivoIncumplimiento = GestorMotivoIncumplimiento.getInstance
        Return gestor.CargarMotivoIncumplimiento(idMotivoIncumplimiento)
    End Function

    ''' <summary>
    ''' Saves a reason from a DsMotivoIncumplimiento, for example one previously obtained from
    ''' CargarMotivoIncumplimiento.
    ''' </summary>
    Public Sub GuardarMotivoIncumplimiento(ByVal motivo As DsMotivoIncumplimiento) Implements ISistemaGestionRiesgosEtapaSiete.GuardarMotivoIncumplimiento
        Dim gestor As GestorMotivoIncumplimiento = GestorMotivoIncumplimiento.getInstance
        gestor.GuardarMotivoIncumplimiento(motivo)
    End Sub

    ''' <summary>
    ''' The manager method has a different name,
    ''' EliminarRelacionFilaGuiaConMotivoIncumplimiento. The arguments are the guide row id and
    ''' the current monitoring id, in that order.
    ''' </summary>
    Public Sub EliminarRelacionConMotivoIncumplimiento(ByVal idGuiaAutoaseguramientoControl As Integer, ByVal idMonitoreoActual As Integer) Implements ISistemaGestionRiesgosEtapaSiete.EliminarRelacionConMotivoIncumplimiento
        Dim gestor As GestorMotivoIncumplimiento = GestorMotivoIncumplimiento.getInstance
        gestor.EliminarRelacionFilaGuiaConMotivoIncumplimiento(idGuiaAutoaseguramientoControl, idMonitoreoActual)
    End Sub

    ''' <summary>
    ''' Threat id first, then current monitoring id, both Integer.
    ''' </summary>
    Public Function ConsultarIncumplimientosPorAmenazaAndMonitoreo(ByVal idEstudioAmenaza As Integer, ByVal idMonitoreoActual As Integer) As DsMotivoIncumplimiento Implements ISistemaGestionRiesgosEtapaSiete.ConsultarIncumplimientosPorAmenazaAndMonitoreo
        Dim gestor As GestorMotivoIncumplimiento = GestorMotivoIncumplimiento.getInstance
        Return gestor.ConsultarIncumplimientosPorAmenazaAndMonitoreo(idEstudioAmenaza, idMonitoreoActual)
    End Function

    ''' <summary>
    ''' Monitoring-wide version of the incumplimiento queries. It takes no threat or guide filter,
    ''' only the current monitoring id.
    ''' </summary>
    Public Function ConsultarMotivosIncumplimientoPorIDMonitoreo(ByVal idMonitoreoActual As Integer) As DsMotivoIncumplimiento Implements ISistemaGestionRiesgosEtapaSiete.ConsultarMotivosIncumplimientoPorIDMonitoreo
        Dim gestor As GestorMotivoIncumplimiento = GestorMotivoIncumplimiento.getInstance
        Return gestor.ConsultarMotivosIncumplimientoPorIDMonitoreo(idMonitoreoActual)
    End Function

    ''' <summary>
    ''' The count is returned as the manager gives it. No conversion or bound is applied here.
    ''' </summary>
    Public Function ConsultarNumeroVecesPresecenciaMotivoIncEnOficina(ByVal idEstudioOficina As Integer, ByVal idMotivoIncumplimiento As Integer) As Integer Implements ISistemaGestionRiesgosEtapaSiete.ConsultarNumeroVecesPresecenciaMotivoIncEnOficina
        Dim gestor As GestorMotivoIncumplimiento = GestorMotivoIncumplimiento.getInstance
        Return gestor.ConsultarNumeroVecesPresecenciaMotivoIncEnOficina(idEstudioOficina, idMotivoIncumplimiento)
    End Function

    ''' <summary>
    ''' idRango and idNivel are both Integer and are forwarded in this order.
    ''' </summary>
    Public Function ConsultarNumeroAmenazasPorRangoYNivel(ByVal idEstudio As Integer, ByVal idRango As Integer, ByVal idNivel As Integer) As Integer Implements ISistemaGestionRiesgosEtapaSiete.ConsultarNumeroAmenazasPorRangoYNivel
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarNumeroAmenazasPorRangoYNivel(idEstudio, idRango, idNivel)
    End Function

    ''' <summary>
    ''' tipoMonitoreo is passed through unchecked, as in the other history queries.
    ''' </summary>
    Public Function ConsultarHistoricoPorIdEstudioArea(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idEstudioArea As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo Implements ISistemaGestionRiesgosEtapaSiete.ConsultarHistoricoPorIdEstudioArea
        Dim gestor As GestorMonitoreoRiesgos = GestorMonitoreoRiesgos.getInstance
        Return gestor.ConsultarHistoricoPorIdEstudioArea(idEmpresa, idEstudio, idEstudioArea, tipoMonitoreo)
    End Function

    ''' <summary>
    ''' Scenario history, same shape as the area version: company, study, scenario, type.
    ''' </summary>
    Public Function ConsultarHistoricoPorIdEstudioEscenario(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idEstudioEscenario As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo Implements ISistemaGestionRiesgosEtapaSiete.ConsultarHistoricoPorIdEstudioEscenario
        Dim gestor As GestorMonitoreoRiesgos = GestorMonitoreoRiesgos.getInstance
        Return gestor.ConsultarHistoricoPorIdEstudioEscenario(idEmpresa, idEstudio, idEstudioEscenario, tipoMonitoreo)
    End Function

    ''' <summary>
    ''' Category history, same four-argument shape, with idEstudioCategoria in the third position.
    ''' </summary>
    Public Function ConsultarHistoricoPorIdEstudioCategoria(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idEstudioCategoria As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo Implements ISistemaGestionRiesgosEtapaSiete.ConsultarHistoricoPorIdEstudioCategoria
        Dim gestor As GestorMonitoreoRiesgos = GestorMonitoreoRiesgos.getInstance
        Return gestor.ConsultarHistoricoPorIdEstudioCategoria(idEmpresa, idEstudio, idEstudioCategoria, tipoMonitoreo)
    End Function

    ''' <summary>
    ''' Same five parameters in the same order as ConsultarAmenazasQueRequierenMitigacionDelRiesgo,
    ''' and the same manager. The two differ only in the manager method called.
    ''' </summary>
    Public Function ConsultarAmenazasQueRequierenPlanMejoramientoPlanearSeguimiento(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAmenazasQueRequierenPlanMejoramientoPlanearSeguimiento
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        Return gestor.ConsultarAmenazasQueRequierenPlanMejoramientoPlanearSeguimiento(idEmpresa, idEstudio, idMonitoreo, idPlanMejoramientoGeneral, actualizarEstado)
    End Function

    ''' <summary>
    ''' The threat id comes before the company id here, while the other methods of this class
    ''' put idEmpresa first. All three values are Integer, so swapped arguments compile without
    ''' warning.
    ''' </summary>
    Public Function ConsultarAspectosImpactadosPorAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idMonitoreo As Integer) As DsFactorImpactadoEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAspectosImpactadosPorAmenaza
        Dim gestor = GestorFactorImpactadoEstudioAmenaza.getInstance
        ' Forwarded in declared order, threat first.
        Return gestor.ConsultarAspectosImpactadosPorAmenaza(idEstudioAmenaza, idEmpresa, idMonitoreo)
    End Function

    ''' <summary>
    ''' Saves the impacted aspects. It takes the same DsFactorImpactadoEstudioAmenaza type that
    ''' ConsultarAspectosImpactadosPorAmenaza returns.
    ''' </summary>
    Public Sub GuardarAspectosImpactadosPorAmenaza(ByVal dsAspectoAmenaza As DsFactorImpactadoEstudioAmenaza) Implements ISistemaGestionRiesgosEtapaSiete.GuardarAspectosImpactadosPorAmenaza
        Dim gestor = GestorFactorImpactadoEstudioAmenaza.getInstance
        gestor.GuardarAspectosImpactadosPorAmenaza(dsAspectoAmenaza)
    End Sub

    ''' <summary>
    ''' Unlike the area, scenario and category history calls, this one takes neither a company
    ''' id nor a study id. Only the office id and the monitoring type reach the manager.
    ''' </summary>
    Public Function ConsultarHistoricoPorIdOficina(ByVal idOficina As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo Implements ISistemaGestionRiesgosEtapaSiete.ConsultarHistoricoPorIdOficina
        Dim gestor As GestorMonitoreoRiesgos = GestorMonitoreoRiesgos.getInstance
        Return gestor.ConsultarHistoricoPorIdOficina(idOficina, tipoMonitoreo)
    End Function

    ''' <summary>
    ''' Goes through GestorEstudioArea with the study id and returns DsEstudioArea, the type
    ''' ConsultarAreasDeMonitoreoActualPorIdEstudio also returns.
    ''' </summary>
    Public Function ActualizarDatosMonitoreoActualPorArea(ByVal idEstudio As Integer) As DsEstudioArea Implements ISistemaGestionRiesgosEtapaSiete.ActualizarDatosMonitoreoActualPorArea
        Dim gestor As GestorEstudioArea = GestorEstudioArea.getInstance
        Return gestor.ActualizarDatosMonitoreoActualPorArea(idEstudio)
    End Function

    ''' <summary>
    ''' Study, plan and flag, in that order. It is one of the five methods here that carry
    ''' actualizarEstado.
    ''' </summary>
    Public Function ConsultarAmenazasSinControles(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAmenazasSinControles
        Dim gestor As GestorEstudioAmenaza
        gestor = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarAmenazasSinControles(idEstudio, idPlanMejoramientoGeneral, actualizarEstado)
    End Function

    ''' <summary>
    ''' First of the four PE average queries, by area, category, scenario and office. All four use
    ''' GestorEstudioAmenaza, return DsEstudioAmenaza and take the id of their own level.
    ''' </summary>
    Public Function ConsultarPromedioMonitoreoPEPorArea(ByVal idEstudioArea As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarPromedioMonitoreoPEPorArea
        Dim gestor As GestorEstudioAmenaza
        gestor = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarPromedioMonitoreoPEPorArea(idEstudioArea)
    End Function

    ''' <summary>
    ''' Category average. Keyed on idEstudioCategoria, the same id the category SAPE and
    ''' traffic-light queries use.
    ''' </summary>
    Public Function ConsultarPromedioMonitoreoPEPorCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarPromedioMonitoreoPEPorCategoria
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarPromedioMonitoreoPEPorCategoria(idEstudioCategoria)
    End Function

    ''' <summary>
    ''' Scenario average. Keyed on idEstudioEscenario, shared with the scenario SAPE and
    ''' traffic-light queries.
    ''' </summary>
    Public Function ConsultarPromedioMonitoreoPEPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarPromedioMonitoreoPEPorEscenario
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarPromedioMonitoreoPEPorEscenario(idEstudioEscenario)
    End Function

    ''' <summary>
    ''' Category level of the SAPE grouping queries.
    ''' </summary>
    Public Function ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorCategoria
        Dim gestorAmenazasEstudio As GestorEstudioAmenaza
        gestorAmenazasEstudio = GestorEstudioAmenaza.getInstance
        Return gestorAmenazasEstudio.ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorCategoria(idEstudioCategoria)
    End Function

    ''' <summary>
    ''' Scenario level of the SAPE grouping queries. The shape matches the area, office and category
    ''' versions.
    ''' </summary>
    Public Function ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorEscenario
        Dim gestorAmenazasEstudio As GestorEstudioAmenaza
        gestorAmenazasEstudio = GestorEstudioAmenaza.getInstance
        Return gestorAmenazasEstudio.ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorEscenario(idEstudioEscenario)
    End Function


    ''' <summary>
    ''' Category variant of the traffic-light cell query, with the risk and protection pair in the
    ''' same order as the area version.
    ''' </summary>
    Public Function ConsultarAmenazasPorCategoriaParaCeldaSemaforoSAPEMonitoreo(ByVal idEstudioCategoria As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAmenazasPorCategoriaParaCeldaSemaforoSAPEMonitoreo
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarAmenazasPorCategoriaParaCeldaSemaforoSAPEMonitoreo(idEstudioCategoria, valorRiesgoInherente, valorProteccion)
    End Function
    ''' <summary>
    ''' Scenario variant of the traffic-light cell query. It completes the set of four levels.
    ''' </summary>
    Public Function ConsultarAmenazasPorEscenarioParaCeldaSemaforoSAPEMonitoreo(ByVal idEstudioEscenario As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAmenazasPorEscenarioParaCeldaSemaforoSAPEMonitoreo
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarAmenazasPorEscenarioParaCeldaSemaforoSAPEMonitoreo(idEstudioEscenario, valorRiesgoInherente, valorProteccion)
    End Function

    ''' <summary>
    ''' Office average, the fourth PE average query, keyed on idEstudioOficina.
    ''' </summary>
    Public Function ConsultarPromedioMonitoreoPEPorOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarPromedioMonitoreoPEPorOficina
        Dim gestor As GestorEstudioAmenaza
        gestor = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarPromedioMonitoreoPEPorOficina(idEstudioOficina)
    End Function

    ''' <summary>
    ''' All four ActualizarEstadoParaPEYRR methods take the study id, the per-office one
    ''' included. They differ only in which manager method they call.
    ''' </summary>
    Public Sub ActualizarEstadoParaPEYRRPorArea(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaSiete.ActualizarEstadoParaPEYRRPorArea
        Dim gestor As GestorEstudioAmenaza
        gestor = GestorEstudioAmenaza.getInstance
        ' The study id is forwarded unchanged and nothing is returned, so any status change can be
        ' seen only through later queries.
        gestor.ActualizarEstadoParaPEYRRPorArea(idEstudio)
    End Sub

    Public Sub ActualizarEstadoParaPEYRRPorCategoria(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaSiete.ActualizarEstadoParaPEYRRPorCategoria
        Dim gestor As GestorEstudioAmenaza
        gestor = GestorEstudioAmenaza.getInstance
        ' Category form of the status update.
        gestor.ActualizarEstadoParaPEYRRPorCategoria(idEstudio)
    End Sub

    Public Sub ActualizarEstadoParaPEYRRPorEscenario(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaSiete.ActualizarEstadoParaPEYRRPorEscenario
        Dim gestor As GestorEstudioAmenaza
        gestor = GestorEstudioAmenaza.getInstance
        ' Scenario form of the status update.
        gestor.ActualizarEstadoParaPEYRRPorEscenario(idEstudio)
    End Sub

    Public Sub ActualizarEstadoParaPEYRRPorOficina(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaSiete.ActualizarEstadoParaPEYRRPorOficina
        Dim gestor As GestorEstudioAmenaza
        gestor = GestorEstudioAmenaza.getInstance
        ' Office form of the status update.
        gestor.ActualizarEstadoParaPEYRRPorOficina(idEstudio)
    End Sub

    ''' <summary>
    ''' Keyed on the general improvement plan id, not the study id, unlike the four status updates
    ''' above. It goes to GestorPlanManejoRiesgo.
    ''' </summary>
    Public Sub ActualizarEstadoDefiinicionDebilidadesDeAmenaza(ByVal idPlanMejoramientoGeneral As Integer) Implements ISistemaGestionRiesgosEtapaSiete.ActualizarEstadoDefiinicionDebilidadesDeAmenaza
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        gestor.ActualizarEstadoDefiinicionDebilidadesDeAmenaza(idPlanMejoramientoGeneral)
    End Sub

    ''' <summary>
    ''' The plan id comes before the study id here. ConsultarAmenazasSinControles and
    ''' ConsultarAmenazasParaActualizarPlanMejoramientoAmenazaMonitoreo use the reverse order.
    ''' Both ids are Integer, so a swap compiles without warning.
    ''' </summary>
    Public Function ConsultarAmenazasQueRequierenDefinicionImpacto(ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAmenazasQueRequierenDefinicionImpacto
        Dim gestor = GestorEstudioAmenaza.getInstance
        ' Forwarded in declared order: plan, study, flag.
        Return gestor.ConsultarAmenazasQueRequierenDefinicionImpacto(idPlanMejoramientoGeneral, idEstudio, actualizarEstado)
    End Function

    ''' <summary>
    ''' Lists current-monitoring areas for a study through GestorEstudioArea. The scenario and
    ''' category lists below take the same single study id.
    ''' </summary>
    Public Function ConsultarAreasDeMonitoreoActualPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioArea Implements ISistemaGestionRiesgosEtapaSiete.ConsultarAreasDeMonitoreoActualPorIdEstudio
        Dim gestor = GestorEstudioArea.getInstance
        Return gestor.ConsultarAreasDeMonitoreoActualPorIdEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Scenario list tied to current-monitoring areas, through GestorEstudioEscenario and returned
    ''' as DsEstudioEscenario.
    ''' </summary>
    Public Function ConsultarEscenariosAsociadosAAreasDeMonitoreoActualPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioEscenario Implements ISistemaGestionRiesgosEtapaSiete.ConsultarEscenariosAsociadosAAreasDeMonitoreoActualPorIdEstudio
        Dim gestor = GestorEstudioEscenario.getInstance
        Return gestor.ConsultarEscenariosAsociadosAAreasDeMonitoreoActualPorIdEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Category list through GestorEstudioCategoriaRiesgo. It is the only method here that returns
    ''' DsEstudioCategoria.
    ''' </summary>
    Public Function ConsultarCategoriasAsociadasAAreasDeMonitoreoActualPorEstudio(ByVal idEstudio As Integer) As DsEstudioCategoria Implements ISistemaGestionRiesgosEtapaSiete.ConsultarCategoriasAsociadasAAreasDeMonitoreoActualPorEstudio
        Dim gestor = GestorEstudioCategoriaRiesgo.getInstance
        Return gestor.ConsultarCategoriasAsociadasAAreasDeMonitoreoActualPorEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Writes the print selection held in a DsEstudioOficina. The type is the same one
    ''' GuardarEstudioOficina takes, but the manager method differs.
    ''' </summary>
    Public Sub ActualizarSeleccionImprimirDeEstudioOficina(ByVal estudioOficina As DsEstudioOficina) Implements ISistemaGestionRiesgosEtapaSiete.ActualizarSeleccionImprimirDeEstudioOficina
        Dim gestor = GestorEstudioOficina.getInstance
        gestor.ActualizarSeleccionImprimirDeEstudioOficina(estudioOficina)
    End Sub

    ''' <summary>
    ''' Declared with no As clause, so the return type is Object and callers must cast the
    ''' result. It calls the same manager method as GenerarGuiasAutoaseguramientoDiligenciada,
    ''' which returns the result already typed as DsGuiaAutoaseguramientoControl.
    ''' </summary>
    Public Function GenerarReporteGuias(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaSiete.GenerarReporteGuias
        Dim gestor = GestorGuiaAutoaseguramientoControl.getInstance
        Return gestor.GenerarGuiasAutoaseguramientoDiligenciada(idEstudio)
    End Function

    ''' <summary>
    ''' Both the monitoring id and the state value are Integer and reach the manager in this order.
    ''' No check limits estadoMonitoreo to any set of values here.
    ''' </summary>
    Public Sub ActualizarEstadoMonitoreoPorIdMonitoreo(ByVal idMonitoreo As Integer, ByVal estadoMonitoreo As Integer) Implements ISistemaGestionRiesgosEtapaSiete.ActualizarEstadoMonitoreoPorIdMonitoreo
        Dim gestor = GestorMonitoreoRiesgos.getInstance
        gestor.ActualizarEstadoMonitoreoPorIdMonitoreo(idMonitoreo, estadoMonitoreo)
    End Sub

    ''' <summary>
    ''' Four of the five ManejarEstado methods go through GestorEstudioOficina. This one takes
    ''' idMonitoreo, while the other three on that manager take idEstudio. Passing a study id here
    ''' still compiles.
    ''' </summary>
    Public Sub ManejarEstadoGenerarGuiaAutoaseguramiento(ByVal idMonitoreo As Integer) Implements ISistemaGestionRiesgosEtapaSiete.ManejarEstadoGenerarGuiaAutoaseguramiento
        Dim gestor = GestorEstudioOficina.getInstance
        gestor.ManejarEstadoGenerarGuiaAutoaseguramiento(idMonitoreo)
    End Sub

    ''' <summary>
    ''' Carries an explicit estado Integer after the study id. It is forwarded without any range
    ''' check.
    ''' </summary>
    Public Sub ManejarEstadoResponderGuiasAutoaseguramiento(ByVal idEstudio As Integer, ByVal estado As Integer) Implements ISistemaGestionRiesgosEtapaSiete.ManejarEstadoResponderGuiasAutoaseguramiento
        Dim gestor = GestorEstudioOficina.getInstance
        gestor.ManejarEstadoResponderGuiasAutoaseguramiento(idEstudio, estado)
    End Sub

    ''' <summary>
    ''' Study-keyed state handler for printing the completed guide. Same manager and argument shape
    ''' as the incumplimiento analysis handler.
    ''' </summary>
    Public Sub ManejarEstadoImprimirGuiaDiligenciada(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaSiete.ManejarEstadoImprimirGuiaDiligenciada
        Dim gestor = GestorEstudioOficina.getInstance
        gestor.ManejarEstadoImprimirGuiaDiligenciada(idEstudio)
    End Sub

    ''' <summary>
    ''' Study-keyed state handler for incumplimiento analysis.
    ''' </summary>
    Public Sub ManejarEstadoAnalisisIncumplimientos(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaSiete.ManejarEstadoAnalisisIncumplimientos
        Dim gestor = GestorEstudioOficina.getInstance
        gestor.ManejarEstadoAnalisisIncumplimientos(idEstudio)
    End Sub

    ''' <summary>
    ''' The one ManejarEstado method routed through GestorMonitoreoRiesgos instead of
    ''' GestorEstudioOficina.
    ''' </summary>
    Public Sub ManejarEstadoVerHistoricoMonitoreos(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaSiete.ManejarEstadoVerHistoricoMonitoreos
        Dim gestor = GestorMonitoreoRiesgos.getInstance
        gestor.ManejarEstadoVerHistoricoMonitoreos(idEstudio)
    End Sub

    ''' <summary>
    ''' Same manager call as GenerarReporteGuias, but typed, so no cast is needed.
    ''' </summary>
    Public Function GenerarGuiasAutoaseguramientoDiligenciada(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl Implements ISistemaGestionRiesgosEtapaSiete.GenerarGuiasAutoaseguramientoDiligenciada
        Dim gestor = GestorGuiaAutoaseguramientoControl.getInstance
        Return gestor.GenerarGuiasAutoaseguramientoDiligenciada(idEstudio)
    End Function

    ''' <summary>
    ''' Typed like GenerarGuiasAutoaseguramientoDiligenciada, but calls the manager's
    ''' unanswered-guides method. Both take only the study id.
    ''' </summary>
    Public Function GenerarGuiasAutoaseguramientoSinResponder(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl Implements ISistemaGestionRiesgosEtapaSiete.GenerarGuiasAutoaseguramientoSinResponder
        Dim gestor = GestorGuiaAutoaseguramientoControl.getInstance
        Return gestor.GenerarGuiasAutoaseguramientoSinResponder(idEstudio)
    End Function


    ''' <summary>
    ''' Returns an Integer straight from the manager. The three lookup ids are passed in the
    ''' order office, study, monitoring.
    ''' </summary>
    Public Function ConsultarEstudioOficinaPorIdOficinaAndIdEstudioAndIdMonitoreo(ByVal idOficina As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer) As Integer Implements ISistemaGestionRiesgosEtapaSiete.ConsultarEstudioOficinaPorIdOficinaAndIdEstudioAndIdMonitoreo
        Dim gestor = GestorEstudioOficina.getInstance
        Return gestor.ConsultarEstudioOficinaPorIdOficinaAndIdEstudioAndIdMonitoreo(idOficina, idEstudio, idMonitoreo)
    End Function

    ''' <summary>
    ''' The call goes through GestorEstudioArea, but the result is a DsEstudioOficina, the same
    ''' type the per-office variant below returns.
    ''' </summary>
    Public Function ConsultarPromedioPEPorAreaSegunMonitoreoActual(ByVal idEstudioArea As Integer) As DsEstudioOficina Implements ISistemaGestionRiesgosEtapaSiete.ConsultarPromedioPEPorAreaSegunMonitoreoActual
        Dim gestor = GestorEstudioArea.getInstance
        Return gestor.ConsultarPromedioPEPorAreaSegunMonitoreoActual(idEstudioArea)
    End Function

    ''' <summary>
    ''' Same input id and result type as the area average above, but it goes through
    ''' GestorEstudioOficina.
    ''' </summary>
    Public Function ConsultarPromedioPEPorOficinasDeAreaSegunMonitoreoActual(ByVal idEstudioArea As Integer) As DsEstudioOficina Implements ISistemaGestionRiesgosEtapaSiete.ConsultarPromedioPEPorOficinasDeAreaSegunMonitoreoActual
        Dim gestor = GestorEstudioOficina.getInstance
        Return gestor.ConsultarPromedioPEPorOficinasDeAreaSegunMonitoreoActual(idEstudioArea)
    End Function

    ''' <summary>
    ''' Study-keyed update through GestorMonitoreoRiesgos. It returns nothing, so the caller gets no
    ''' state back from this call.
    ''' </summary>
    Public Sub ActualizarEstadoManualRiesgo(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaSiete.ActualizarEstadoManualRiesgo
        Dim gestor = GestorMonitoreoRiesgos.getInstance
        gestor.ActualizarEstadoManualRiesgo(idEstudio)
    End Sub

    ''' <summary>
    ''' Takes only the study id and returns nothing. Like every method here, it does not check
    ''' whether a monitoring has been opened before it runs.
    ''' </summary>
    Public Sub EliminarValoresPEParaNuevoMonitoreo(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaSiete.EliminarValoresPEParaNuevoMonitoreo
        Dim gestor = GestorMonitoreoRiesgos.getInstance
        gestor.EliminarValoresPEParaNuevoMonitoreo(idEstudio)
    End Sub

    ''' <summary>
    ''' Neither parameter has an As clause, so both are Object and this method accepts any
    ''' value. Any conversion happens only in the manager call, and the compiler cannot flag the
    ''' two arguments being passed in the wrong order.
    ''' </summary>
    Public Function ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo(ByVal idEstudio, ByVal tipoPlan) As DsPlanMejoramientoGeneral Implements ISistemaGestionRiesgosEtapaSiete.ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo
        Dim gestor = GestorPlanManejoRiesgo.getInstance
        Return gestor.ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo(idEstudio, tipoPlan)
    End Function
End Class
