' Declares two interfaces for the risk-management component. ISistemaGestionRiesgosEtapaCinco
' covers control scope, cost-benefit and cost-effectiveness queries and state updates.
' ISistemaGestionRiesgosEtapaCuatro covers application frequencies, threat-control relations,
' protection evaluation, improvement plans, treatment actions, reasons and alerts. Members pass Ds
' types from the Com.Alvozo.Datos.SistemaGestionRiesgos import and are keyed by idEstudio,
' idEstudioAmenaza, idEstudioEscenario or idPlanMejoramientoGeneral, so the id a caller holds
' decides which variant applies. Several queries take a Boolean actualizarEstado, and several
' Actualizar members take only idEstudio. Neither interface imposes a call order, and a class may
' implement either one or both.
Imports Com.Alvozo.Datos.SistemaGestionRiesgos

Namespace SistemaGestionRiesgos

    ''' -----------------------------------------------------------------------------
    ''' Project	 : LogicaNegocio
    ''' Class	 : Sistema.SistemaGestionRiesgos
    ''' 
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' La interface ISistemaGestionRiesgos contiene los prototipos de los metodos del componente SisteaGestionRiesgos.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Interface ISistemaGestionRiesgosEtapaCinco

        ''' <summary>
        ''' This member and the next two take idEstudioEscenario, the last two with idControl
        ''' second, and all return DsAlcanceControles, the same type as the area and study variants
        ''' below.
        ''' </summary>
        Function ConsultarAlcanceControlesPorEscenario(ByVal idEstudioEscenario As Integer) As DsAlcanceControles
        Function ConsultarDatosAmenazaPorControlAndEscenario(ByVal idEstudioEscenario As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Function ConsultarDatosObjetivoControlPorControlAndEscenario(ByVal idEstudioEscenario As Integer, ByVal idControl As Integer) As DsAlcanceControles
        ''' <summary>
        ''' The same three queries keyed by idEstudioArea. Because scenario and area ids are both
        ''' Integer, passing the wrong kind still compiles.
        ''' </summary>
        Function ConsultarAlcanceControlesPorArea(ByVal idEstudioArea As Integer) As DsAlcanceControles
        Function ConsultarDatosAmenazaPorControlAndArea(ByVal idEstudioArea As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Function ConsultarDatosObjetivoControlPorControlAndArea(ByVal idEstudioArea As Integer, ByVal idControl As Integer) As DsAlcanceControles

        ''' <summary>
        ''' Study-wide variant taking idEstudio plus idControl. It adds category and scenario detail
        ''' queries that the scenario and area groups lack.
        ''' </summary>
        Function ConsultarAlcanceControlesPorEstudio(ByVal idEstudio As Integer) As DsAlcanceControles
        Function ConsultarDatosAmenazaPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Function ConsultarDatosCategoriasRiesgoPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Function ConsultarDatosEscenariosPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Function ConsultarDatosObjetivoControlPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles

        ''' <summary>
        ''' Returns DsEstudioAmenazaControl, the type that GuardarCostosControl accepts back.
        ''' </summary>
        Function ConsultarControlesSeleccionadosPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
        Sub GuardarCostosControl(ByVal costosControl As DsEstudioAmenazaControl)
        ''' <summary>
        ''' Reads one study threat into DsEstudioAmenaza, the type that
        ''' GuardarDatosAnalisisCostoBeneficioDeAmenaza saves.
        ''' </summary>
        Function ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
        Sub GuardarDatosAnalisisCostoBeneficioDeAmenaza(ByVal datosAnalisis As DsEstudioAmenaza)
        Function ConsultarAmenazasParaRealizarAnalisiCostoEfectividad(ByVal idEstudio As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' Returns DsEstudioAmenazaControl for one study threat; what is calculated, and whether it
        ''' is stored, is left to the implementing class.
        ''' </summary>
        Function CalcularEfectividadDeControlesPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
        Function ConsultarControlesParaAnalisisCostoEfectividad(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
        ''' <summary>
        ''' Looks up by idEficiencia and returns the full DsEficiencia container.
        ''' </summary>
        Function ConsultarIdentificadoresDeCostoBeneficio(ByVal idEficiencia As Integer) As DsEficiencia
        Sub GuardarFactorCostoControl(ByVal dsFactorCosto As DsEstudioControl)
        ''' <summary>
        ''' Existence is read from the returned DsEstudioControl rows, not from a Boolean;
        ''' GuardarFactorCostoControl accepts the same type.
        ''' </summary>
        Function ConsultarExistenciaFactorCosto(ByVal idEstudio As Integer) As DsEstudioControl
        Function ConsultarIdentificadoresDeEstudioAndControl(ByVal idEstudioControl As Integer) As DsEstudioControl
        ''' <summary>
        ''' No As clause, so it returns Object. It accepts DsAreaImplantaControl, the type returned
        ''' by ConsultarEspecificacionesDelControl and
        ''' ConsultarDatosParaReporteEspecificacionesPorControl.
        ''' </summary>
        Function GuardarEspecificacionesDeControl(ByVal especificacionesControl As DsAreaImplantaControl)
        Function ConsultarEspecificacionesDelControl(ByVal idEstudioControl As Integer) As DsAreaImplantaControl

        ''' <summary>
        ''' These five Subs take only idEstudio and return nothing. Any outcome must be read back
        ''' through the query members.
        ''' </summary>
        Sub ActualizarEstadoParaAlcanceControlesPorArea(ByVal idEstudio As Integer)
        Sub ActualizarEstadoParaAlcanceControlesPorEscenario(ByVal idEstudio As Integer)
        Sub ActualizarEstadoParaAlcanceControlesPorEstudio(ByVal idEstudio As Integer)
        Sub ActualizarEstadoParaAnalisisCostoBeneficioDeControlesPorEstudio(ByVal idEstudio As Integer)
        Sub ActualizarEstadoParaAnalisisCostoEfectividadDeControlesPorEstudio(ByVal idEstudio As Integer)
        ''' <summary>
        ''' actualizarEstado has no default value, so every call must state it explicitly next to
        ''' the study id.
        ''' </summary>
        Function ConsultarControlesDeEstudioManejoDeEstados(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsAlcanceControles
        Function ConsultarControlesPorIdEstudioAmenazaParaFactorCosto(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
        Function ConsultarControlesAndFactorDeCostoPorEstudio(ByVal idEstudio As Integer) As DsEstudioControl
        Function ConsultarTotalActivosDEAmenazaPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsEstudioAmenaza
        Function ConsultarFactoresDeCostoDeControlesPorEstudio(ByVal idEstudio As Integer) As DsEstudioControl
        Function ConsultarAmenazasParaRealizarAnalisisCostoBeneficio(ByVal idEstudio As Integer) As DsEstudioAmenaza
        Function ConsultarControlesSeleccionadosPorAmenazaAnalisisCostoBeneficio(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
        ''' <summary>
        ''' The parameter is spelled IdEstudio; because VB is case-insensitive, a named argument
        ''' idEstudio still binds.
        ''' </summary>
        Function ConsultarAmenazasParaReporteGraficaAnalisiCostoBeneficio(ByVal IdEstudio As Integer) As DsEstudioAmenaza
        Function ConsultarRelacionCostoControlesValorTotalActivosPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
        Function ConsultarDatosParaReporteEspecificacionesPorControl(ByVal idEstudioControl As Integer) As DsAreaImplantaControl


    End Interface

    ''' <summary>
    ''' Unlike EtapaCinco, this interface also has deletions, catalogue loads and parameterless
    ''' queries, and many members are keyed by idEstudioAmenaza, idEstudioEscenario or
    ''' idPlanMejoramientoGeneral.
    ''' </summary>
    Public Interface ISistemaGestionRiesgosEtapaCuatro
        Function ConsultarFrecuenciaAplicacionControlPorEmpresa(ByVal IdEmpresa As Integer) As DsFrecuenciaAplicacionControl
        ''' <summary>
        ''' Deletes by frequency id alone, with no user id.
        ''' </summary>
        Sub EliminarFrecuenciaAplicacion(ByVal idFrecuenciaAplicacion As Integer)
        Sub GuardarFrecuenciaAplicacion(ByVal frecuenciaAplicacion As DsFrecuenciaAplicacionControl)
        Function CargarFrecuenciaAplicacion(ByVal idFrecuenciaAplicacion As Integer) As DsFrecuenciaAplicacionControl
        Function ConsultarControlesPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
        ''' <summary>
        ''' Has no parameters and returns only the cost table type nested in DsEficiencia, so the
        ''' result cannot be passed where a whole DsEficiencia is expected.
        ''' </summary>
        Function ConsultarCostoControles() As DsEficiencia.TblCostoDataTable
        Function ConsultarBeneficioControles() As DsEficiencia.TblBeneficioDataTable
        ''' <summary>
        ''' Company first and study threat second.
        ''' ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorIdControl and ...PorDescripcion
        ''' add a control id or a description as the third argument.
        ''' </summary>
        Function ConsultarControlesDeEmpresaAndEstudioAmenaza(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
        Sub GuardarRelacionAmenazaControl(ByVal estudioAmenazaControl As DsEstudioAmenazaControl)
        ''' <summary>
        ''' Accepts DsEvaluacionProteccionOfrecida, a type that no member here returns.
        ''' </summary>
        Sub GuardarProteccionOfrecidaAmenaza(ByVal dsEvaluacionAmenaza As DsEvaluacionProteccionOfrecida)
        Function ConsultarControlPorIdEstudioAmenazaControl(ByVal idEstudioAmenazaControl As Integer) As DsEstudioAmenazaControl
        Function ConsultarAmenazasPorEscenarioConSeleccion(ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario
        Function ConsultarAmenazasPorIdEstudioQuePasanACuatro(ByVal idEstudio As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' Takes the study-threat id as a separate first argument in addition to the
        ''' DsEstudioAmenazaControl set.
        ''' </summary>
        Sub GuardarNoHayControl(ByVal idEstudioAmenaza As Integer, ByVal estudioAmenazaControl As DsEstudioAmenazaControl)
        ''' <summary>
        ''' The second key is idEscenario, not the idEstudioEscenario that
        ''' ConsultarEvaluacionAmenaza takes.
        ''' </summary>
        Function ConsultarControlesEscenarioPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEscenario As Integer) As DsEstudioEscenarioAmenazaControl
        Function ConsultarEvaluacionAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario
        Function CargarAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsAccionTratamiento
        Sub EliminarAccionTratamiento(ByVal idAccionTratamiento As Integer)
        Function ConsultarAreasAsociadasAIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEscenarioArea
        Function ConsultarControlesRelacionadosConAreas(ByVal idEscenarioArea As Integer) As DsControl
        Function ConsultarPEyRRDeObjetivosPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEscenarioObjetivoEstudio
        Function ConsultarControlesRelacionadosConObjetivos(ByVal idEscenarioObjetivoEstudio As Integer) As DsControl
        Function ConsultarPEyRRDeAmenazasPorEscenarioConSeleccion(ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario
        ''' <summary>
        ''' This member and the next are keyed by the combined threat-scenario id rather than by
        ''' separate threat and scenario ids.
        ''' </summary>
        Function ConsultarCategoriasDeRiesgoAsociadasAUnaAmenazaYUnEscenario(ByVal idEstudioAmenazaEscenario As Integer) As DsCategoriaRiesgo
        Function ConsultarControlesRelacionadosConUnaAmenazaYEscenario(ByVal idEstudioAmenazaEscenario As Integer) As DsControl
        ''' <summary>
        ''' Takes the benefit id first and the cost id second, both Integer, so a swapped pair
        ''' compiles.
        ''' </summary>
        Function ConsultarRelacionBeneficioCosto(ByVal idBeneficio As Integer, ByVal idCosto As Integer) As DsEficiencia
        ''' <summary>
        ''' The name contains ñ, which VB identifiers allow, so the source must be saved in an
        ''' encoding that keeps that character.
        ''' </summary>
        Sub GuardarOpinionDiseñador(ByVal estudioEscenario As DsEstudioEscenario)
        Function ConsultarSAPEdeAmenazasAgrupadoPorIdCategoriaRiesgo(ByVal idEstudioCategoria As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
        Function ConsultarAmenazasConPEMayorDeUno(ByVal idEstudio As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' After the category id, the two Integers select one grid cell, inherent risk first and
        ''' protection second; for example, (3, 1) and (1, 3) are different cells.
        ''' </summary>
        Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPE(ByVal idEstudioCategoria As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza

        ''' <summary>
        ''' tipoPlan is a plain Integer whose accepted values the implementing class decides.
        ''' GuardarAccionTratamiento and ConsultarAmenazasYEstadoEnEjecutarSeguimiento take the same
        ''' kind of value.
        ''' </summary>
        Function ConsultarExistenciaPlanMejoramientoGeneral(ByVal idEstudio As Integer, ByVal tipoPlan As Integer) As DsPlanMejoramientoGeneral
        ''' <summary>
        ''' No As clause, so the result is typed Object.
        ''' </summary>
        Function GuardarPlanMejoramientoGeneral(ByVal planMejoramientoGeneral As DsPlanMejoramientoGeneral)
        ''' <summary>
        ''' Plan id first and study id second, the reverse of
        ''' ConsultarAmenazasParaActualizarPlanMejoramientoAmenaza.
        ''' </summary>
        Function ConsultarExistenciaPlanMejoramientoAmenaza(ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudio As Integer) As DsPlanMejoramientoAmenaza
        Sub GuardarPlanMejoramientoAmenaza(ByVal planMejoramientoAmenaza As DsPlanMejoramientoAmenaza)
        Function ConsultarAmenazasQueRequierenManejoRiesgo(ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
        Function ConsultarEscenariosAsociadosAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaEscenario
        Function ConsultarEscenariosConProteccionDiferenteApropiadaAsociadosAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaEscenario
        Function ConsultarObservacionesParaPlanMejoramiento(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario
        Function ConsultarAmenazaEnEjecutarSeguimiento(ByVal idPlanMejoramientoAmenaza As Integer) As DsPlanMejoramientoAmenaza
        Function ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer) As DsAccionTratamiento
        Sub GuardarManejabilidadRiesgoDeAmenaza(ByVal dsManejabilidadRiesgo As DsPlanMejoramientoAmenaza)
        Sub GuardarEfectividadYEstadoRiesgo(ByVal planMejoramientoAmenaza As DsPlanMejoramientoAmenaza)
        Function ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsAccionTratamiento
        Sub GuardarComentarioYEstadoAT(ByVal accionTratamiento As DsAccionTratamiento)
        Function ConsultarDatosPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer) As DsPlanMejoramientoAmenaza

        ''' <summary>
        ''' tipoPlan comes before the data set. With no As clause, the member returns Object.
        ''' </summary>
        Function GuardarAccionTratamiento(ByVal tipoPlan As Integer, ByVal accionTratamiento As DsAccionTratamiento)

        Function ConsultarMotivosPorIdAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsMotivoEstadoRecomendacion
        Sub GuardarSeleccionMotivos(ByVal dsMotivo As DsMotivoEstadoRecomendacion)

        ''' <summary>
        ''' Two Integers, the action id first and the state id second.
        ''' </summary>
        Sub GuardarEstadoAccionTratamiento(ByVal idAccionTratamiento As Integer, ByVal idEstadoAccion As Integer)
        Function ConsultarAccionesTratamientoPorEstudio(ByVal idEstudio As Integer) As DsAccionTratamiento
        Function CargarMotivoEstadoRecomendacion(ByVal idMotivoEstadoRecomendacion As Integer) As DsMotivoEstadoRecomendacion
        Sub GuardarMotivoEstadoRecomendacion(ByVal motivo As DsMotivoEstadoRecomendacion)
        Sub EliminarMotivoEstadoRecomendacion(ByVal idMotivoEstadoRecomendacion As Integer)
        Function ConsultarAmenazasParaActualizarPlanMejoramientoAmenaza(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza
        Function ConsultarValorProteccionAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
        Function ConsultarAmenazasQueRequierenManejoRiesgoPlanearSeguimiento(ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
        ''' <summary>
        ''' Seven arguments: idEmpresa, idEstudio, idMonitoreo, idPlanMejoramientoGeneral and
        ''' tipoPlan as Integers, then the Boolean actualizarEstado, then idEstudioEscenario last.
        ''' Named arguments make calls easier to check.
        ''' </summary>
        Function ConsultarAmenazasYEstadoEnEjecutarSeguimiento(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal tipoPlan As Integer, ByVal actualizarEstado As Boolean, ByVal idEstudioEscenario As Integer) As DsPlanMejoramientoAmenaza
        Function ConsultarPlanMejoramientoGeneralPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer) As DsPlanMejoramientoGeneral
        Function ConsultarAccionesTratamientoPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer) As DsAccionTratamiento
        ''' <summary>
        ''' Returns a plain Integer count rather than a data set; the state id comes first and the
        ''' plan id second.
        ''' </summary>
        Function ConsultarNumeroAccionesTratamientoPorIdEstadoAccion(ByVal idEstadoAccion As Integer, ByVal idPlanMejoramientoGeneral As Integer) As Integer
        Function CargarEvaluacionAmenazaDespuesDeControlesPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' Saves DsEstudioAmenaza, the type that
        ''' CargarEvaluacionAmenazaDespuesDeControlesPorIdEstudioAmenaza returns.
        ''' </summary>
        Sub GuardarEvaluacionAmenazaDDControles(ByVal estudioAmenaza As DsEstudioAmenaza)
        Function ConsultarFuncionariosAlertadosPorIdAlerta(ByVal idAlerta As Integer) As DsAlerta
        Function ConsultarAlertasPorAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsAlerta
        Sub GuardarPlaneacionSeguimientoAccionTratamiento(ByVal accionTratamiento As DsAccionTratamiento)
        ''' <summary>
        ''' This member, GuardarRelacionAlertaFuncionario and
        ''' GuardarAlertaAccionTratamientoAuditoria all take DsAlerta and, lacking an As clause,
        ''' return Object.
        ''' </summary>
        Function GuardarAlertaAccionTratamiento(ByVal alerta As DsAlerta)
        Function GuardarRelacionAlertaFuncionario(ByVal alertaFuncionario As DsAlerta)
        ''' <summary>
        ''' Has no parameters and returns the same DsAlerta type as the per-alert queries.
        ''' </summary>
        Function CargarTipoAlerta() As DsAlerta
        Function CargarAlerta(ByVal idAlerta As Integer) As DsAlerta
        ''' <summary>
        ''' Deletes an alert by its own id, while EliminarRelacionAlertaFuncionario takes the
        ''' alert-official relation id.
        ''' </summary>
        Sub EliminarAlerta(ByVal idAlerta As Integer)
        Function ConsultarRelacionAlertaFuncionario(ByVal idAlertaFuncionario As Integer) As DsAlerta
        Sub EliminarRelacionAlertaFuncionario(ByVal idAlertaFuncionario As Integer)
        Function ConsultarComparacionFrecuenciaYRangoAntesYDespuesControles(ByVal idEstudio As Integer) As DsEstudioAmenaza
        Function ConsultarComparacionRiesgoAntesYDespuesControles(ByVal idEstudio As Integer) As DsEstudioAmenaza
        Function ConsultarEvaluacionDCAmenazasPorCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' Same cell pattern as the SAPE lookup, but probability first and impact second, and it
        ''' returns DsAmenaza rather than DsEstudioAmenaza.
        ''' </summary>
        Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoRDC(ByVal idEstudioCategoria As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsAmenaza
        Function ConsultarEscenariosDeEstudioParaEvaluacionProteccionOfrecida(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioEscenario
        ''' <summary>
        ''' Returns an Integer count for one threat-scenario pair.
        ''' </summary>
        Function ContarProteccionExistenteEnEstudioAmenazaEscenario(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As Integer
        Sub ManejarEstadosIdentificarControlesNecesarios(ByVal idEstudio As Integer)
        ''' <summary>
        ''' This member and the next take idEmpresa between the study id and the flag;
        ''' ConsultarEscenariosOpinionDiseñadorPorIdEstudio omits it.
        ''' </summary>
        Function ConsultarEscenariosEtapaCuatroPorIdEstudio(ByVal idEstudio As Integer, ByVal idEmpresa As Integer, ByVal actualizarEstado As Boolean) As DsEstudioEscenario
        Function ConsultarEscenariosPorIdEstudioParaRelacionControlObjetivo(ByVal idEstudio As Integer, ByVal idEmpresa As Integer, ByVal actualizarEstado As Boolean) As DsEstudioEscenario
        Function ConsultarEscenariosOpinionDiseñadorPorIdEstudio(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioEscenario

        ''' <summary>
        ''' estado is a plain Integer, with no enumeration to constrain its values.
        ''' </summary>
        Sub ActualizarEstadoEvaluarAmenazasDDControles(ByVal idEstudio As Integer, ByVal estado As Integer)

        Function ConsultarSiAmenazaTieneControl(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
        Sub ActualizarEstadoConsolidadoReportes(ByVal idEstudio As Integer)
        Function ConsultarExistenciaAmenazaEnEstudioAmenazaControl(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaControl
        Sub ActualizarRelacionAmenazaControlEnEscenario(ByVal idEstudio As Integer)
        ''' <summary>
        ''' Keyed by the treatment-action id, whereas EliminarMotivoEstadoRecomendacion deletes a
        ''' reason by its own id.
        ''' </summary>
        Sub EliminarRelacionConMotivoEstadoRecomendacion(ByVal idAccionTratamiento As Integer)
        Function ConsultarCategoriasCriticasPorEstudioConAmenazasSeleccionadas(ByVal idEstudio As Integer) As DsEstudioCategoria
        Function ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorIdControl(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer, ByVal idControl As Integer) As DsEstudioAmenazaControl
        Function ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorDescripcion(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer, ByVal descripcionControl As String) As DsEstudioAmenazaControl
        Function GuardarAlertaAccionTratamientoAuditoria(ByVal alerta As DsAlerta)
        ''' <summary>
        ''' Adds idEstudioEscenario to the key used by ConsultarValorProteccionAmenaza.
        ''' </summary>
        Function ConsultarValorProteccionEstudioAmenazaEscenario(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza
    End Interface
End Namespace
