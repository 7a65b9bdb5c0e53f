' Declares the operations for a study's monitoring cycles. These cover loading the current
' monitoring, opening a new one, assigning offices, answering self-assurance guides control by
' control and recording non-compliance reasons. They also cover reading SAPE and PE views grouped
' by category, area, office and scenario, history per grouping, and improvement plans for threats.
' Many queries carry the monitoring explicitly as idMonitoreo or idMonitoreoActual, while others
' are keyed only by a study-level grouping identifier. Data moves as typed DataSets, with a few
' Integer and Object results and several state Subs that return nothing.
Namespace SistemaGestionRiesgos
    Public Interface ISistemaGestionRiesgosEtapaSiete

        'Metodo para cargar el actual monitoreo
        Function CargarMonitoreoActual(ByVal idEstudio As Integer) As DsMonitoreo

        ''' <summary>
        ''' Takes the current monitoring DataSet, which CargarMonitoreoActual supplies for a study,
        ''' and returns an Integer.
        ''' </summary>
        Function AbrirNuevoMonitoreo(ByVal monitoreoActual As DsMonitoreo) As Integer

        Sub GuardarEstudioOficina(ByVal estudioAreaOficina As DsEstudioOficina)

        ''' <summary>
        ''' The four grouped SAPE queries differ only in their grouping identifier (category, area,
        ''' office and scenario) and all return DsEstudioAmenaza.
        ''' </summary>
        Function ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza

        Function ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorArea(ByVal idEstudioArea As Integer) As DsEstudioAmenaza

        ''' <summary>
        ''' Needs both the study and the current monitoring identifier, unlike the grouped queries,
        ''' which take a single identifier.
        ''' </summary>
        Function ConsultarOficinasPertenecientesAlMonitoreoActual(ByVal idEstudio As Integer, ByVal idMonitoreoActual As Integer) As DsEstudioOficina

        Function ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenaza

        Function ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza

        ''' <summary>
        ''' valorRiesgoInherente and valorProteccion select one semáforo cell. The four cell queries
        ''' mirror the grouped SAPE queries and share the DsEstudioAmenaza result.
        ''' </summary>
        Function ConsultarAmenazasPorCategoriaParaCeldaSemaforoSAPEMonitoreo(ByVal idEstudioCategoria As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza

        Function ConsultarAmenazasPorOficinaParaCeldaSemaforoSAPEMonitoreo(ByVal idEstudioCategoria As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza

        Function ConsultarAmenazasPorAreaParaCeldaSemaforoSAPEMonitoreo(ByVal idEstudioArea As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza

        Function ConsultarAmenazasPorEscenarioParaCeldaSemaforoSAPEMonitoreo(ByVal idEstudioEscenario As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza

        ''' <summary>
        ''' These PE averages return DsEstudioAmenaza, whereas
        ''' ConsultarPromedioPEPorAreaSegunMonitoreoActual and its per-office counterpart return
        ''' DsEstudioOficina.
        ''' </summary>
        Function ConsultarPromedioMonitoreoPEPorArea(ByVal idEstudioArea As Integer) As DsEstudioAmenaza

        Function ConsultarPromedioMonitoreoPEPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza

        Function ConsultarPromedioMonitoreoPEPorCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza

        Function ConsultarPromedioMonitoreoPEPorOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenaza

        Function ConsultarAreasOficinasParaMonitoreo(ByVal idMonitoreo As Integer) As DsEstudioOficina

        ''' <summary>
        ''' Guide drill-down: an office yields its guide threats as DsEstudioAmenazaOficina. Then an
        ''' office and a threat yield the controls as DsGuiaAutoaseguramientoControl, which
        ''' GuardarEvaluacionMonitoreoCumplimientoPorAmenaza accepts back.
        ''' </summary>
        Function ConsultarAmenazasDeGuiaPorIdEstudioOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenazaOficina

        Function ConsultarNombresAreaYOficina(ByVal idEstudioOficina As Integer) As DsEstudioOficina

        Function ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenaza(ByVal idEstudioOficina As Integer, ByVal idEstudioAmenaza As Integer) As DsGuiaAutoaseguramientoControl

        Sub GuardarEvaluacionMonitoreoCumplimientoPorAmenaza(ByVal dsGuiaAutoaseguramiento As DsGuiaAutoaseguramientoControl)

        ''' <summary>
        ''' This is the only profile read that takes both actualizarEstado and idMonitoreoActual.
        ''' The Actualizar functions below take just the study and still return DataSets of three
        ''' different types.
        ''' </summary>
        Function ConsultarPerfilRiesgoMonitoreoPorCategoria(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean, ByVal idMonitoreoActual As Integer) As DsRiesgoAmenazaEstudio

        Function ActualizarPerfilRiesgoMonitoreoPorCategoria(ByVal idEstudio As Integer) As DsRiesgoAmenazaEstudio

        Function ActualizarPerfilRiesgoMonitoreoPorEscenario(ByVal idEstudio As Integer) As DsEstudioEscenario

        Function ActualizarDatosMonitoreoActualPorArea(ByVal idEstudio As Integer) As DsEstudioArea

        Function ConsultarDatosMonitoreoDeAmenazaPorCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza

        ''' <summary>
        ''' Scoped by company, study and monitoring. The plan-related queries that follow add
        ''' idPlanMejoramientoGeneral.
        ''' </summary>
        Function ConsultarAmenazasDeMonitoreoConPEMayorDeUno(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer) As DsEstudioAmenaza
        Sub GuardarPlanMejoramientoMonitoreoAmenaza(ByVal planMejoramientoAmenaza As DsPlanMejoramientoAmenaza)
        Function ConsultarAmenazasParaActualizarPlanMejoramientoAmenazaMonitoreo(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza
        Function ConsultarAmenazasQueRequierenMitigacionDelRiesgo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
        ''' <summary>
        ''' Needs five identifiers, down to one study threat and one study scenario within one
        ''' monitoring, and returns a DsEstudioAmenaza.
        ''' </summary>
        Function ConsultarValorProteccionAmenazaEnMonitoreo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza

        Function ConsultarFilaGuiaPoridGuia(ByVal idGuia As Integer) As DsGuiaAutoaseguramientoControl

        ''' <summary>
        ''' Reasons are listed per guide row and monitoring. Cargar, Guardar and
        ''' EliminarMotivoIncumplimiento manage one reason through its own identifier or DataSet.
        ''' The link to an office is saved with GuardarRelacionOficinaMotivoIncumplimiento and
        ''' removed by guide row and monitoring.
        ''' </summary>
        Function ConsultarMotivosPorIdGuiaAndIdMonitoreo(ByVal idGuia As Integer, ByVal idMonitoreo As Integer) As DsMotivoIncumplimiento

        Sub EliminarMotivoIncumplimiento(ByVal idMotivoIncumplimiento As Integer)

        Sub GuardarRelacionOficinaMotivoIncumplimiento(ByVal dsMotivo As DsMotivoIncumplimiento)

        ''' <summary>
        ''' Takes scalars instead of a DataSet: the guide row identifier, the chosen company answer
        ''' identifier and a free-text comment.
        ''' </summary>
        Sub GuardarRespuestaDePreguntaGuia(ByVal idGuia As Integer, ByVal idRespuestaEmpresa As Integer, ByVal comentario As String)

        Function CargarMotivoIncumplimiento(ByVal idMotivoIncumplimiento As Integer) As DsMotivoIncumplimiento

        Sub GuardarMotivoIncumplimiento(ByVal motivo As DsMotivoIncumplimiento)

        Sub EliminarRelacionConMotivoIncumplimiento(ByVal idGuiaAutoaseguramientoControl As Integer, ByVal idMonitoreoActual As Integer)

        Function ConsultarIncumplimientosPorAmenazaAndMonitoreo(ByVal idEstudioAmenaza As Integer, ByVal idMonitoreoActual As Integer) As DsMotivoIncumplimiento

        Function ConsultarMotivosIncumplimientoPorIDMonitoreo(ByVal idMonitoreo As Integer) As DsMotivoIncumplimiento
        ''' <summary>
        ''' Both counts return a bare Integer rather than rows.
        ''' </summary>
        Function ConsultarNumeroVecesPresecenciaMotivoIncEnOficina(ByVal idEstudioOficina As Integer, ByVal idMotivoIncumplimiento As Integer) As Integer
        Function ConsultarNumeroAmenazasPorRangoYNivel(ByVal idEstudio As Integer, ByVal idRango As Integer, ByVal idNivel As Integer) As Integer
        ''' <summary>
        ''' History queries take a tipoMonitoreo selector. The office variant is keyed by idOficina
        ''' alone, while the area, scenario and category variants also take company and study.
        ''' </summary>
        Function ConsultarHistoricoPorIdEstudioArea(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idEstudioArea As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo
        Function ConsultarHistoricoPorIdEstudioEscenario(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idEstudioEscenario As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo
        Function ConsultarHistoricoPorIdEstudioCategoria(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idEstudioCategoria As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo
        Function ConsultarHistoricoPorIdOficina(ByVal idOficina As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo
        Function ConsultarAmenazasQueRequierenPlanMejoramientoPlanearSeguimiento(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
        Function ConsultarAmenazasQueRequierenDefinicionImpacto(ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
        ''' <summary>
        ''' Scoped by threat, company and monitoring; GuardarAspectosImpactadosPorAmenaza accepts
        ''' the same DsFactorImpactadoEstudioAmenaza type back.
        ''' </summary>
        Function ConsultarAspectosImpactadosPorAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idMonitoreo As Integer) As DsFactorImpactadoEstudioAmenaza
        Sub GuardarAspectosImpactadosPorAmenaza(ByVal dsAspectoAmenaza As DsFactorImpactadoEstudioAmenaza)
        Function ConsultarAmenazasSinControles(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
        ''' <summary>
        ''' The four PEYRR state Subs are split by grouping (area, office, category and scenario),
        ''' and each takes only idEstudio.
        ''' </summary>
        Sub ActualizarEstadoParaPEYRRPorArea(ByVal idEstudio As Integer)
        Sub ActualizarEstadoParaPEYRRPorOficina(ByVal idEstudio As Integer)
        Sub ActualizarEstadoParaPEYRRPorCategoria(ByVal idEstudio As Integer)
        Sub ActualizarEstadoParaPEYRRPorEscenario(ByVal idEstudio As Integer)
        ''' <summary>
        ''' Keyed by the general improvement plan, not by the study.
        ''' </summary>
        Sub ActualizarEstadoDefiinicionDebilidadesDeAmenaza(ByVal idPlanMejoramientoGeneral As Integer)
        Function ConsultarAreasDeMonitoreoActualPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioArea
        Function ConsultarEscenariosAsociadosAAreasDeMonitoreoActualPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioEscenario
        Function ConsultarCategoriasAsociadasAAreasDeMonitoreoActualPorEstudio(ByVal idEstudio As Integer) As DsEstudioCategoria
        Sub ActualizarSeleccionImprimirDeEstudioOficina(ByVal estudioOficina As DsEstudioOficina)
        ''' <summary>
        ''' Returns Object, so callers must cast the result to its concrete type before using it.
        ''' </summary>
        Function GenerarReporteGuias(ByVal idEstudio As Integer) As Object
        ''' <summary>
        ''' This Sub and ManejarEstadoResponderGuiasAutoaseguramiento take the state value from the
        ''' caller. ManejarEstadoGenerarGuiaAutoaseguramiento takes only idMonitoreo, and the later
        ''' ManejarEstado Subs take only idEstudio.
        ''' </summary>
        Sub ActualizarEstadoMonitoreoPorIdMonitoreo(ByVal idMonitoreo As Integer, ByVal estadoMonitoreo As Integer)
        Sub ManejarEstadoGenerarGuiaAutoaseguramiento(ByVal idMonitoreo As Integer)
        Sub ManejarEstadoResponderGuiasAutoaseguramiento(ByVal idEstudio As Integer, ByVal estado As Integer)
        Sub ManejarEstadoImprimirGuiaDiligenciada(ByVal idEstudio As Integer)
        Sub ManejarEstadoAnalisisIncumplimientos(ByVal idEstudio As Integer)
        Sub ManejarEstadoVerHistoricoMonitoreos(ByVal idEstudio As Integer)
        ''' <summary>
        ''' Both guide generators take only the study and return DsGuiaAutoaseguramientoControl, one
        ''' for unanswered guides and one for completed guides.
        ''' </summary>
        Function GenerarGuiasAutoaseguramientoSinResponder(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl
        Function GenerarGuiasAutoaseguramientoDiligenciada(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl
        ''' <summary>
        ''' Resolves office, study and monitoring into a single Integer.
        ''' </summary>
        Function ConsultarEstudioOficinaPorIdOficinaAndIdEstudioAndIdMonitoreo(ByVal idOficina As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer) As Integer
        ''' <summary>
        ''' The area-level average and its per-office breakdown both come from one idEstudioArea and
        ''' return DsEstudioOficina.
        ''' </summary>
        Function ConsultarPromedioPEPorAreaSegunMonitoreoActual(ByVal idEstudioArea As Integer) As DsEstudioOficina
        Function ConsultarPromedioPEPorOficinasDeAreaSegunMonitoreoActual(ByVal idEstudioArea As Integer) As DsEstudioOficina
        Sub ActualizarEstadoManualRiesgo(ByVal idEstudio As Integer)

        Sub EliminarValoresPEParaNuevoMonitoreo(ByVal idEstudio As Integer)

        Function ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo(ByVal idEstudio As Object, ByVal tipoPlan As Object) As DsPlanMejoramientoGeneral

    End Interface
End Namespace
