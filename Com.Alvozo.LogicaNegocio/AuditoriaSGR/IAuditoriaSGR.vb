' Declares the contract for an audit workflow with two parallel tracks. The controls track is
' keyed by studies, study offices and threats. The norms track is keyed by audit offices and
' chapters. Each track moves from choosing offices, through answering questionnaires and recording
' noncompliance reasons, to findings, percentage reports and improvement follow-up. Most members
' take Integer identifiers and return or accept a typed dataset. A caller usually reads a dataset,
' edits its rows and hands the same dataset type back to the matching save member. Later steps use
' ids that earlier reads return.
Namespace AuditoriaSGR
    ''' <summary>
    ''' Every member is synchronous and yields a typed dataset, an Integer or nothing, so the Sub
    ''' members give callers no status value.
    ''' </summary>
    Public Interface IAuditoriaSGR
        ''' <summary>
        ''' Reads the study selection for an audit plan; the next member writes a study id against
        ''' the same plan id, so a caller can show the current choice before saving a new one.
        ''' </summary>
        Function ConsultarSeleccionEstudioParaVerificarCumplimientoControles(ByVal idPlanAuditoria As Integer) As DsEstudioAuditoria
        Sub GuardarSeleccionEstudio(ByVal idPlanAuditoria As Integer, ByVal idEstudio As Integer)

        '--------------------
        'AreasOficinas
        '------------------
        Function ConsultarAreasOficinasParaAuditoriaCumplControl(ByVal idPlanAuditoria As Integer) As DsEstudioOficina
        ''' <summary>
        ''' Takes a whole DsEstudioOficina, the type the plan-keyed office query just above returns,
        ''' so the usual round trip is to query, mark rows and pass the dataset back.
        ''' </summary>
        Sub GuardarEstudioOficinaParaAuditoriaCumplControl(ByVal estudioAreaOficina As DsEstudioOficina)
        ''' <summary>
        ''' Also takes DsEstudioOficina but is a separate member from the general office save above
        ''' it, so a caller changing only the print selection goes through this one.
        ''' </summary>
        Sub ActualizarSeleccionImprimirDeEstudioOficinaParaCumplimientoControles(ByVal estudioOficina As DsEstudioOficina)

        '---------------------------------------------------
        ' Guia Autoaseguramiento de Cumplimiento
        '---------------------------------------------------

        Function GenerarGuiasCumplimientoControlSinResponder(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl

        ''' <summary>
        ''' Keyed by idEstudioOficinaAuditoria, the same study-office id the next two members take,
        ''' so one id drives a questionnaire page's header, threat list and control list.
        ''' </summary>
        Function ConsultarNombresAreaYOficinaParaAuditoria(ByVal idEstudioOficinaAuditoria As Integer) As DsEstudioOficina

        Function ConsultarAmenazasDeGuiaPorIdEstudioOficinaParaAuditoria(ByVal idEstudioOficinaAuditoria As Integer) As DsEstudioAmenazaOficina

        ''' <summary>
        ''' Needs the study-office id plus a threat id taken from a row of the
        ''' DsEstudioAmenazaOficina that the previous member returns.
        ''' </summary>
        Function ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenazaParaAuditoria(ByVal idEstudioOficinaAuditoria As Integer, ByVal idEstudioAmenaza As Integer) As DsGuiaAutoaseguramientoControl

        ''' <summary>
        ''' Saves one answer by guide row id, with a response id and a free-text comment; the next
        ''' member takes a whole DsGuiaAutoaseguramientoControl instead, so single answers and bulk
        ''' evaluations go through different members.
        ''' </summary>
        Sub GuardarRespuestaDePreguntaGuiaCumplControlSGR(ByVal idGuiaCumplControlAud As Integer, ByVal idRespuestaEmpresa As Integer, ByVal comentario As String)
        Sub GuardarEvaluacionAuditoriaCumplimientoControlesPorAmenaza(ByVal dsGuiaCumplimiento As DsGuiaAutoaseguramientoControl)

        ''' <summary>
        ''' Returns the same dataset type as the control-list query but for one guide id, so a
        ''' single questionnaire row can be reloaded after its answer is saved.
        ''' </summary>
        Function ConsultarFilaGuiaAuditoriaCumplControlPoridGuia(ByVal idGuia As Integer) As DsGuiaAutoaseguramientoControl

        ''' <summary>
        ''' Reasons here are scoped by both guide id and plan id; the delete and save members that
        ''' follow work on DsMotivoIncumplimientoSgr rows or ids of this kind.
        ''' </summary>
        Function ConsultarMotivosPorIdGuiaAndIdPlanAuditoria(ByVal idGuia As Integer, ByVal idPlanAuditoria As Integer) As DsMotivoIncumplimientoSgr

        Sub EliminarMotivoIncumplimientoSgrParaAuditoria(ByVal idMotivoIncumplimientoSgr As Integer)

        Sub GuardarRelacionOficinaMotivoIncumplimientoParaAuditoriaSgr(ByVal dsMotivo As DsMotivoIncumplimientoSgr)

        ''' <summary>
        ''' Keyed by the guide row id alone, unlike the guide-and-plan query above; its save partner
        ''' is the next member.
        ''' </summary>
        Function ConsultarMotivoIncumplimientoSGRParaAuditoria(ByVal idGuiaCumplControlAud As Integer) As DsMotivoIncumplimientoSgr

        Sub GuardarMotivoIncumplimientoParaAuditoriaSGR(ByVal motivo As DsMotivoIncumplimientoSgr)

        ''' <summary>
        ''' Takes idEstudio, as the unanswered-guide generator does, rather than a plan or office
        ''' id.
        ''' </summary>
        Function GenerarReporteGuiasCumplControlesDiligenciada(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl

        ''' <summary>
        ''' tipoMotivo is a plain Integer, so the signature places no limit on which values a caller
        ''' may pass.
        ''' </summary>
        Function ConsultarMotivosParaAuditoria(ByVal idPlanAuditoria As Integer, ByVal tipoMotivo As Integer) As DsMotivoIncumplimientoSgr

        ''' <summary>
        ''' Returns a bare count for a study-office and reason pair; the norms track has the same
        ''' shape further down.
        ''' </summary>
        Function ConsultarNumeroVecesDeMotivoIncControlEnOficina(ByVal idEstudioOficinaAuditoria As Integer, ByVal idMotivoIncumplimiento As Integer) As Integer

        '---------------------------------------------------
        ' Desarrollo de Hallazgos de Auditoria de Cumplimiento de Controles
        '---------------------------------------------------
        Function ConsultarAreasOficinasParaDesarrolloHallazgosAuditoria(ByVal idPlanAuditoria As Integer, ByVal idUsuario As Integer) As DsEstudioOficina

        ''' <summary>
        ''' Returns per-threat compliance rows for one study office; their idEstudioAmenazaAuditoria
        ''' values feed the findings and threat-data members that follow.
        ''' </summary>
        Function ConsultarCumplimientoControlesDeAmenazasPorOficina(ByVal idEstudioOficinaAuditoria As Integer) As DsEstudioAmenazaOficina

        Function ConsultarHallazgosAuditoriaPorAmenaza(ByVal idEstudioAmenazaAuditoria As Integer) As DsHallazgoCumplimientoControl

        Function ConsultarHallazgoAuditoriaCumplimientoControlPorId(ByVal idHallazgoCumplimientoControl As Integer) As DsHallazgoCumplimientoControl

        ''' <summary>
        ''' Returns an Integer, as the analysis save below does; the validation save for this track
        ''' returns nothing, although all three take DsHallazgoCumplimientoControl.
        ''' </summary>
        Function GuardarHallazgoAuditoriaCumplimientoControles(ByVal hallazgo As DsHallazgoCumplimientoControl) As Integer

        Function ConsultarDatosAmenazaPorIdEstudioAmenazaAuditoria(ByVal idEstudioAmenazaAuditoria As Integer) As DsEstudioAmenazaOficina

        ''' <summary>
        ''' Needs both the finding id and the threat id; the control query below adds a reason id
        ''' between them.
        ''' </summary>
        Function ConsultarCausasDeHallazgoPorAmenazaAndOficina(ByVal idHallazgoCumplimientoControl As Integer, ByVal idEstudioAmenaza As Integer) As  _
                                                               DsMotivoIncumplimientoSgr

        Function GuardarAnalisisHallazgoAuditoriaCumplimientoControles(ByVal hallazgo As DsHallazgoCumplimientoControl) As Integer

        ''' <summary>
        ''' Parameter order is finding, reason, threat. All three are Integer, so swapped arguments
        ''' still compile.
        ''' </summary>
        Function ConsultarControlesAsociadosCausaIncumpliemiento(ByVal idHallazgoCumplimientoControl As Integer, ByVal idMotivoIncumplimientoSgr As Integer,
                                                                 ByVal idEstudioAmenaza As Integer) As DsGuiaAutoaseguramientoControl

        Sub GuardarValidacionHallazgoAuditoriaCumplimientoControles(ByVal hallazgo As DsHallazgoCumplimientoControl)

        ''' <summary>
        ''' Starts an area-to-office drill-down; the office percentage query below takes the plan id
        ''' first and the area id second.
        ''' </summary>
        Function ConsultarPorcentajeCumplimientoControlesPorAreas(ByVal idPlanAuditoria As Integer) As DsEstudioArea

        ''' <summary>
        ''' Takes area id then plan id, the reverse of the office percentage query two members
        ''' below, and both are Integer.
        ''' </summary>
        Function ConsultarHallazgosCumplControlesPorArea(ByVal idEstudioArea As Integer, ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoControl

        Function ConsultarPorcentajeCumplimientoControlesPorOficinas(ByVal idPlanAuditoria As Integer, ByVal idEstudioArea As Integer) As DsEstudioOficina

        Function ConsultarHallazgosCumplControlesPorOficina(ByVal idEstudioOficinaAuditoria As Integer) As DsHallazgoCumplimientoControl


        ''' <summary>
        ''' Returns nothing, so any result must be read through another member; the scenario
        ''' percentage query below takes the same plan id.
        ''' </summary>
        Sub CalcularPEyRRPorEscenariosParaAuditoriaCumplControles(ByVal idPlanAuditoria As Integer, ByVal idEstudio As Integer)

        Function ConsultarPorcentajeCumplimientoControlesPorEscenarios(ByVal idPlanAuditoria As Integer) As DsEstudioEscenario


        Function ConsultarHallazgosCumplControlesPorEscenario(ByVal idEstudioEscenario As Integer) As DsHallazgoCumplimientoControl

        ''' <summary>
        ''' Like the scenario calculation, it takes plan and study ids and returns nothing; the
        ''' category percentage query below reads by plan id only.
        ''' </summary>
        Sub CalcularPEyRRPorCategoriasParaAuditoriaCumplControles(ByVal idPlanAuditoria As Integer, ByVal idEstudio As Integer)

        Function ConsultarPorcentajeCumplimientoControlesPorCategorias(ByVal idPlanAuditoria As Integer) As DsEstudioCategoria


        Function ConsultarHallazgosCumplControlesPorCategoria(ByVal idEstudioCategoria As Integer) As DsHallazgoCumplimientoControl

        ''' <summary>
        ''' Keyed only by the plan id and returns findings as DsHallazgoCumplimientoControl.
        ''' </summary>
        Function ConsultarInformeAuditoriaTresColumnasParaCumplControles(ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoControl

        '---------------------------------------------
        ' Plan Mejoramiento
        '===============================================
        Function ConsultarAmenazasConPENoApropiadaEnAuditoriaCumplControles(ByVal idEstudio As Integer) As DsEstudioAmenaza
        Function ConsultarValorProteccionAmenazaParaAuditoria(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' Keyed by idPlanMejoramientoGeneral rather than an audit plan or study id, as are both
        ''' follow-up planning queries below.
        ''' </summary>
        Function ConsultarAmenazasQueRequierenPlanTratamientoAudCimplControles(ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' Takes threat id then plan id and returns reasons in the same dataset type the
        ''' questionnaire reason members use.
        ''' </summary>
        Function ConsultarIncumplimientosPorAmenazaAndAuditoriaCumplControles(ByVal idEstudioAmenaza As Integer, ByVal idPlanAuditoria As Integer) As DsMotivoIncumplimientoSgr

        Function ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenazaParaAuditoriaCumplControles(ByVal idPlanMejoramientoAmenaza As Integer) As DsAccionTratamiento

        '---------------------------------------------
        ' Planear Seguimiento
        '===============================================
        Function ConsultarAmenazasQueRequierenManejoParaPlanearSeguimientoAudCumplControles(ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' Shares its key with the query just above but returns DsPlanMejoramientoAmenaza rather
        ''' than DsEstudioAmenaza.
        ''' </summary>
        Function ConsultarAmenazasYEstadoEnEjecutarSeguimientoCumplControles(ByVal idPlanMejoramientoGeneral As Integer) As DsPlanMejoramientoAmenaza

        '---------------------------------------------
        ' Auditoria de Cumpl de Normas
        '===============================================
        'Areas Oficinas
        Function ConsultarAreasOficinasParaAuditoriaCumplNormas(ByVal idPlanAuditoria As Integer, ByVal tipoAuditoria As Integer) As DsOficinaAuditoria
        ''' <summary>
        ''' Saves the DsOficinaAuditoria that the office query just above returns; that query also
        ''' takes tipoAuditoria.
        ''' </summary>
        Sub GuardarAreasOficinasParaAuditoriaCumplNormas(ByVal areaOficina As DsOficinaAuditoria)
        Sub ActualizarSeleccionImprimirDeOficinaAudiotiraParaCumplimientoNormas(ByVal areaOficina As DsOficinaAuditoria)

        'Guia de cumplimiento de Requisitos  y Normas de Gestión del Riesgo en el SGR

        Function GenerarGuiasCumplimientoNormasSGRSinResponder(ByVal idPlanAuditoria As Integer, ByVal tipoAuditoria As Integer) As DsGuiaGuiaCumplimientoNorma

        ''' <summary>
        ''' Keyed by idOficinaAuditoria. With the next two members it mirrors the controls track's
        ''' page flow, using chapters where that track uses threats.
        ''' </summary>
        Function ConsultarNombresAreaYOficinaParaAudCumplNormas(ByVal idOficinaAuditoria As Integer) As DsOficinaAuditoria

        Function ConsultarCapitulosDeGuiaPorOficinaParaAuditoriaCumplNormas(ByVal idOficinaAuditoria As Integer) As DsCapituloOficinaAuditoria

        ''' <summary>
        ''' Needs the audit office id plus a chapter id taken from the DsCapituloOficinaAuditoria
        ''' that the previous member returns.
        ''' </summary>
        Function ConsultarNormasDeGuiaPorOficinaAndCapituloParaAuditoriaCumplNormas(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsGuiaGuiaCumplimientoNorma

        ''' <summary>
        ''' Saves one answer by guide id, with a response id and a comment, as the controls track
        ''' does.
        ''' </summary>
        Sub GuardarRespuestaDePreguntaGuiaNorma(ByVal idGuia As Integer, ByVal idRespuestaEmpresa As Integer, ByVal comentario As String)

        Function ConsultarFilaGuiaAuditoriaCumplNormaPoridGuia(ByVal idGuia As Integer) As DsGuiaGuiaCumplimientoNorma

        Function ConsultarMotivosPorIdGuiaAndIdPlanAuditoriaParaCumplNormas(ByVal idGuia As Integer, ByVal idPlanAuditoria As Integer) As DsMotivoIncumplimientoSgr

        Sub GuardarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormas(ByVal dsMotivo As DsMotivoIncumplimientoSgr)

        ''' <summary>
        ''' Bulk-saves a whole DsGuiaGuiaCumplimientoNorma, grouped by chapter rather than by
        ''' threat.
        ''' </summary>
        Sub GuardarEvaluacionAuditoriaCumplNormasPorCapituloParaSGR(ByVal dsGuiaNorma As DsGuiaGuiaCumplimientoNorma)

        ''' <summary>
        ''' Keyed by the plan id, whereas the controls track's filled-in report takes a study id.
        ''' </summary>
        Function GenerarReporteGuiasCumplNormasDiligenciada(ByVal idPlanAuditoria As Integer) As DsGuiaGuiaCumplimientoNorma

        Function ConsultarNumeroVecesDeMotivoIncNormaEnOficina(ByVal idOficinaAuditoria As Integer, ByVal idMotivoIncumplimientoSgr As Integer) As Integer

        '---------------------------------------------------
        ' Desarrollo de Hallazgos de Auditoria de Cumplimiento de Normas
        '---------------------------------------------------

        Function ConsultarAreasOficinasParaDesarrolloHallazgosAuditoriaCumplNormas(ByVal idPlanAuditoria As Integer, ByVal idUsuario As Integer) As DsOficinaAuditoria

        ''' <summary>
        ''' Takes both the office id and the plan id, whereas its controls counterpart takes only a
        ''' study-office id.
        ''' </summary>
        Function ConsultarCumplimientoNormasDeCapituloPorOficina(ByVal idOficinaAuditoria As Integer, ByVal idPlanAuditoria As Integer) As  _
                                                                  DsCapituloOficinaAuditoria

        Function ConsultarHallazgosAuditoriaPorCapitulo(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As  _
                                                                       DsHallazgoCumplimientoNorma

        ''' <summary>
        ''' Resolves one idCapituloOficinaAuditoria back to its office and chapter, which the
        ''' chapter-keyed finding and cause members need as separate ids.
        ''' </summary>
        Function ConsultarIdentificadoresOficinaAndCapitulo(ByVal idCapituloOficinaAuditoria As Integer) As DsCapituloOficinaAuditoria

        Function ConsultarHallazgoAuditoriaCumplimientoNormaPorId(ByVal idHallazgoCumplimientoNorma As Integer) As DsHallazgoCumplimientoNorma

        Function GuardarHallazgoAuditoriaCumplimientoNormas(ByVal hallazgo As DsHallazgoCumplimientoNorma) As Integer

        ''' <summary>
        ''' Order is office then chapter; the norms query below puts the reason id first, then
        ''' office and chapter, so the positions shift between these calls.
        ''' </summary>
        Function ConsultarCausasDeHallazgoPorCapituloAndOficina(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As  _
                                                               DsMotivoIncumplimientoSgr

        Function GuardarAnalisisHallazgoAuditoriaCumplimientoNormas(ByVal hallazgo As DsHallazgoCumplimientoNorma) As Integer

        ''' <summary>
        ''' Parameter order is reason, office, chapter, and all three are Integer.
        ''' </summary>
        Function ConsultarNormasAsociadasCausaIncumpliemiento(ByVal idMotivoIncumplimientoSgr As Integer, ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsGuiaGuiaCumplimientoNorma
        '-------------------

        Function GuardarValidacionHallazgoAuditoriaCumplimientoNormas(ByVal hallazgo As DsHallazgoCumplimientoNorma) As Integer

        Function ConsultarPorcentajeCumplimientoNormasPorAreas(ByVal idPlanAuditoria As Integer) As DsAreaAuditoria

        ''' <summary>
        ''' Takes area id then plan id; the office percentage query below takes plan id then area
        ''' id.
        ''' </summary>
        Function ConsultarHallazgosCumplNormasPorArea(ByVal idArea As Integer, ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoNorma

        Function ConsultarPorcentajeCumplimientoNormasPorOficinas(ByVal idPlanAuditoria As Integer, ByVal idArea As Integer) As DsOficinaAuditoria

        ''' <summary>
        ''' Takes an office id and a plan id, whereas the controls per-office findings query takes
        ''' only a study-office id.
        ''' </summary>
        Function ConsultarHallazgosCumplNormasPorOficina(ByVal idOficina As Integer, ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoNorma

        Function ConsultarInformeAuditoriaTresColumnasParaCumplNormas(ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoNorma

        '----------------------------------------------
        'Plan de Mejoramiento
        '-----------------------------------------------

        Function ConsultarPEdeCapitulosEnAuditoriaActual(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo

        ''' <summary>
        ''' Returns a dataset rather than a Boolean, so a caller checks its rows to decide whether a
        ''' chapter is already in the plan.
        ''' </summary>
        Function ConsultarExistenciaDeCapituloEnPlanMejoramientoAuditoria(ByVal idCapitulo As Integer, ByVal idPlanAuditoria As Integer) As DsPlanMejoramientoAuditoria

        ''' <summary>
        ''' Deletes by improvement-plan id plus company id; the add member below takes company, plan
        ''' and chapter ids instead.
        ''' </summary>
        Sub EliminarCapituloEnPlanMejoramientoAuditoria(ByVal idPlanMejoramientoAuditoria As Integer, ByVal idEmpresa As Integer)

        Sub AdicionarCapituloEnPlanMejoramientoAuditoria(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer, ByVal idCapitulo As Integer)

        Function ConsultarExistenciaPlanMejoramientoAuditoriaParaCumplNormas(ByVal idPlanAuditoria As Integer) As DsPlanMejoramientoAuditoria

        Function ConsultarCapitulosQueRequierenPlanMejAudCumplNormas(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo

        ''' <summary>
        ''' Keyed by idPlanMejoramientoAuditoria; the action-by-id query and the action save that
        ''' follow use DsAccionMejoramientoCapitulo of the same shape.
        ''' </summary>
        Function ConsultarAccionesDeMejoramientoAsociadasCapitulo(ByVal idPlanMejoramientoAuditoria As Integer) As DsAccionMejoramientoCapitulo

        Function ConsultaAccionMejoramientoCumplNormaPorId(ByVal idAccionMejoramientoAuditoria As Integer) As DsAccionMejoramientoCapitulo

        ''' <summary>
        ''' Returns an Integer alongside the saved DsAccionMejoramientoCapitulo.
        ''' </summary>
        Function GuardarAccionMejoramientoAuditoriaParaCumplNormas(ByVal accionMejoramiento As DsAccionMejoramientoCapitulo) As Integer

        Function ConsultarIncumplimientosPorCapituloAndAuditoriaCumplNormas(ByVal idCapitulo As Integer, ByVal idPlanAuditoria As Integer) As DsMotivoIncumplimientoSgr

        Function ConsultarDatosCapituloPorIdPlanMejoramientoAuditoria(ByVal idPlanMejoramientoAuditoria As Integer) As DsCapitulo

        '---------------------------------------
        ' ACCIONES PLANEACION SEGUIMIENTO
        '------------------------------------------
        Function ConsultarAccionesDeMejoramientoPorEmpresaParaCumplNormas(ByVal idEmpresa As Integer) As DsAccionMejoramientoCapitulo

        ''' <summary>
        ''' Takes company and plan ids, the same pair as the chapter query for executing follow-up
        ''' below.
        ''' </summary>
        Function ConsultarCapitulosParaPlaneacionSeguimientoAuditoriaCumplNormas(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo

        Function ConsultarRecordatoriosAsociadosAccionMejoramientoCumplNormas(ByVal idAccionMejoramientoAuditoria As Integer) As DsRecordatorioAuditoria

        ''' <summary>
        ''' Saves follow-up planning through the same DsAccionMejoramientoCapitulo type that the
        ''' action queries return.
        ''' </summary>
        Sub GuardarPlaneacionSeguimientoAccionMejoramientoCumplNorma(ByVal accionMejoramiento As DsAccionMejoramientoCapitulo)

        Sub EliminarRecordatorioAccionMejCumplNormas(ByVal idRecordatorioAuditoria As Integer)

        Function ConsultarRecordatorioAuditoriaCumplNormasPorId(ByVal idRecordatorioAuditoria As Integer) As DsRecordatorioAuditoria

        ''' <summary>
        ''' Returns DsRecordatorioAuditoria, the same type as the reminder queries above, so
        ''' reminders and alerted officials share one dataset shape.
        ''' </summary>
        Function ConsultarFuncionariosAlertadosPorRecordatorioAccionMejCumplNormas(ByVal idRecordatorioAuditoria As Integer) As DsRecordatorioAuditoria

        ''' <summary>
        ''' Returns an Integer for the saved reminder; the alerted-officials save below takes a
        ''' DsRecordatorioAuditoria.
        ''' </summary>
        Function GuardarRecordatorioAudCumplNorma(ByVal recordatorio As DsRecordatorioAuditoria) As Integer

        Sub GuardarFuncionariosAlertadosEnAudCumplNormas(ByVal funcionarioAlertado As DsRecordatorioAuditoria)
        '------------------------
        'Ejecucion de seguimiento
        '--------------------------
        Function ConsultarCapitulosParaEjecucionSeguimientoAudCimplNormas(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo
        ''' <summary>
        ''' Saves effectiveness through DsPlanMejoramientoAuditoria, the type the existence queries
        ''' return.
        ''' </summary>
        Sub GuardarEfectividadAccionesPorCapituloEnEjecucionCumplNormas(ByVal efectividadAcciones As DsPlanMejoramientoAuditoria)
        ''' <summary>
        ''' Writes one action's state id and comment directly by action id, without a dataset.
        ''' </summary>
        Sub GuardarEstadoDeAccionMejoramiento(ByVal idAccionMejoramientoAuditoria As Integer, ByVal idEstadoAccion As Integer, ByVal comentario As String)

        Function ConsultarMotivosDeEstadoPorAccionMejoramientoParaCumplNormas(ByVal idAccionMejoramientoAuditoria As Integer) As DsMotivoEstadoAccionAuditoria

        Sub EliminarMotivoEstadoAccionMejCumplNormas(ByVal idMotivoEstadoAccionAuditoria As Integer)

        Function ConsultaMotivoEstadoAccionMejCumplNormasPorId(ByVal idMotivoEstadoAccionAuditoria As Integer) As DsMotivoEstadoAccionAuditoria

        Sub GuardarMotivoEstadoAccionMejCumplNormas(ByVal motivoEstado As DsMotivoEstadoAccionAuditoria)

        ''' <summary>
        ''' Takes a whole DsMotivoEstadoAccionAuditoria, while the motive save above it works on
        ''' single motive records.
        ''' </summary>
        Sub GuardarSeleccionEstadoAccionParaCumplNormas(ByVal dsMotivoEstado As DsMotivoEstadoAccionAuditoria)
        ''' <summary>
        ''' Returns a count for one state id within one plan; both parameters are Integer, so their
        ''' order matters.
        ''' </summary>
        Function ConsultarNumeroAccionesMejoramientoPorIdEstadoAccionParaCumplNormas(ByVal idEstadoAccion As Integer,
                                                                                     ByVal idPlanAuditoria As Integer) As Integer
    End Interface
End Namespace
