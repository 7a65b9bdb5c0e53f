''' <summary>
''' Workflow state names kept as string constants. Each value is exactly its constant's own name, so
''' keep the two identical when renaming. Several entries differ only by a word, a letter or letter
''' case and are still separate states, so pick by full text.
''' </summary>
Public Class Estados

    ''' <summary>
    ''' Names of the two processes: the risk-management methodology and continuity monitoring.
    ''' </summary>
    Public Const NombreProceso As String = "MetodologiaSistemaGestionDeRiesgos"
    ''' <summary>
    ''' Same text as LocalizadorServicios.MonitoreoBcp, but the two are independent constants, and
    ''' changing one does not change the other.
    ''' </summary>
    Public Const NombreProcesoBcp As String = "MonitoreoBcp"

    'Estados del proceso
    Public Const EtapasMetodologiaGestionRiesgos As String = "EtapasMetodologiaGestionRiesgos"
    Public Const MonitoreoCumplimientoBcp As String = "MonitoreoCumplimientoBcp"


    'Estados para la seleccion de activos de riesgo
    Public Const EstablecerMarcoReferencia As String = "EstablecerMarcoReferencia"

    'Estados para la identificacion de amenazas y valoracion de riesgos potenciales
    Public Const ValorarRiesgosPotenciales As String = "ValorarRiesgosPotenciales"

    'Estados para la priorizacion de riesgos y plan de acciones
    Public Const ElaborarMapaDeRiesgos As String = "ElaborarMapaDeRiesgos"
    Public Const SeleccionControlesNecesarios As String = "SeleccionControlesNecesarios"
    Public Const DefinirEspecificacionesParaImplantarControles As String = "DefinirEspecificacionesParaImplantarControles"

    'Estados para implantacion de controles
    Public Const ElaborarGuiasAutocontrol As String = "ElaborarGuiasAutocontrol"

    'Estados para el monitoreo de controles del proceso de riesgo
    Public Const MonitoreoRiesgo As String = "MonitoreoRiesgo"

    'Estados sub-procesos metodologia

    'Sub-proceso Estblecer Marco de Referencia
    Public Const CaracterizacionEstudio As String = "CaracterizacionEstudio"
    Public Const IngresarDatosFicha As String = "IngresarDatosFicha"
    Public Const CaracterizacionEstudioA As String = "CaracterizacionEstudioA"
    Public Const CaracterizacionEstudioB As String = "CaracterizacionEstudioB"
    Public Const FichaTecnicaA As String = "FichaTecnicaA"
    Public Const FichaTecnicaB As String = "FichaTecnicaB"
    Public Const FichaTecnicaC As String = "FichaTecnicaC"

    'Sub-proceso Valorar Riesgos Potenciales
    Public Const ClasesDeRiesgosAplicables As String = "ClasesDeRiesgosAplicables"
    Public Const PriorizarClasesRiesgo As String = "PriorizarClasesRiesgo"
    Public Const IdentificarRiesgosCriticos As String = "IdentificarRiesgosCriticos"
    Public Const AsignarAmenzasARiesgos As String = "AsignarAmenzasARiesgos"
    Public Const EstablecerRelacionAmenazasRiesgos As String = "EstablecerRelacionAmenazasRiesgos"
    Public Const DocumentacionAmenazas As String = "DocumentacionAmenazas"
    ''' <summary>
    ''' Distinct from SeleccionAlternativaTratamientoAmenaza further down. The two differ only by
    ''' "ar" in "Seleccionar".
    ''' </summary>
    Public Const SeleccionarAlternativaTratamientoAmenaza As String = "SeleccionarAlternativaTratamientoAmenaza"
    Public Const ReportesRiesgoInherente As String = "ReportesRiesgoInherente"
    Public Const PerfilRiesgoInherente As String = "PerfilRiesgoInherente"


    'Sub-proceso Elaborar Mapa de Riesgos
    Public Const SeleccionRiesgosAplicables As String = "SeleccionRiesgosAplicables"
    Public Const SeleccionarRiesgosCriticos As String = "SeleccionarRiesgosCriticos"

    'Estados  para los atributos de caracterizacion e identificacion
    Public Const CategoriaRiesgo As String = "CategoriaRiesgo"
    Public Const AreaOrganizacional As String = "AreaOrganizacional"
    Public Const Escenario As String = "Escenario"
    Public Const CategoriaRiesgoPRI As String = "CategoriaRiesgoPRI"
    Public Const DependenciaPRI As String = "DependenciaPRI"
    Public Const EscenarioPRI As String = "EscenarioPRI"
    Public Const RiesgoInherenteAgente As String = "RiesgoInherenteAgente"
    Public Const Segmento As String = "Segmento"
    ''' <summary>
    ''' Not the same state as SeleccionarAlternativaTratamientoAmenaza among the risk-valuation
    ''' states.
    ''' </summary>
    Public Const SeleccionAlternativaTratamientoAmenaza As String = "SeleccionAlternativaTratamientoAmenaza"

    'Estados  para las matrices de riesgos
    Public Const MatrizEscenariosVsAreasOrganizacionales As String = "MatrizEscenariosVsAreasOrganizacionales"
    Public Const MatrizEscenariosVsCategoriasRiesgo As String = "MatrizEscenariosVsCategoriasRiesgo"
    Public Const MatrizAreasOrganizacionalesVsCategoriasRiesgo As String = "MatrizAreasOrganizacionalesVsCategoriasRiesgo"
    Public Const MatricesDeRiesgo As String = "MatricesDeRiesgo"

    'Estados para los objetivos de control
    Public Const ObjetivosControlEscenarios As String = "ObjetivosControlEscenarios"
    Public Const ObjetivosControlAmenazas As String = "ObjetivosControlAmenazas"

    'Estados para las dependencias
    Public Const EscenariosDependencias As String = "EscenariosDependencias"
    Public Const EscenariosRiesgos As String = "EscenariosRiesgos"
    Public Const DependenciasRiesgos As String = "DependenciasRiesgos"

    'Estados para los objetivos de control  
    Public Const EstablecerRelacionObjetivosControlConEscenarios As String = "EstablecerRelacionObjetivosControlConEscenarios"
    Public Const EstablecerRelacionObjetivosControlConAmenazas As String = "EstablecerRelacionObjetivosControlConAmenazas"

    'Estados para identificar los objetivos necesarios
    Public Const IdentificarControlesNecesarios As String = "IdentificarControlesNecesarios"
    ''' <summary>
    ''' Separate from EvaluarProteccionOfrecidaPorControles in the seventh-stage group.
    ''' </summary>
    Public Const EvaluarProteccionOfrecida As String = "EvaluarProteccionOfrecida"
    Public Const EvaluarControlesEnDependencias As String = "EvaluarControlesEnDependencias"
    Public Const EvaluarSatisfaccionObjetivosDeControl As String = "EvaluarSatisfaccionObjetivosDeControl"

    'Estados para establecer el cumplimiento de los controles recomendados en la definicion del plan
    Public Const OpinionDisenador As String = "OpinionDisenador"
    Public Const SituacionActualProteccionOfrecida As String = "SituacionActualProteccionOfrecida"
    Public Const PlanManejoDelRiesgoResidual As String = "PlanManejoDelRiesgoResidual"
    Public Const EvaluacionAmenazasDespuesDeControles As String = "EvaluacionAmenazasDespuesDeControles"

    '-------------------------------------------------------------------------------------------------------
    'Sub-Procesos de la séptima Etapa
    Public Const ReportesEtapaCuatro As String = "ReportesEtapaCuatro"
    Public Const EvaluarProteccionOfrecidaPorControles As String = "EvaluarProteccionOfrecidaPorControles"
    Public Const DefinicionDelPlan As String = "DefinicionDelPlan"

    Public Const PlaneacionSeguimiento As String = "PlaneacionSeguimiento"
    ''' <summary>
    ''' EjecutarSeguimiento, EjecutarSeg, EjecutarSeguimiento7 and EjecutarSeguimientoMonitoreo are
    ''' four different values. None is an alias of another.
    ''' </summary>
    Public Const EjecutarSeguimiento As String = "EjecutarSeguimiento"
    Public Const EjecutarSeg As String = "EjecutarSeg"

    'Estados para encargados del Plan
    Public Const DistribucionDeControlesPorDependencias As String = "DistribucionDeControlesPorDependencias"
    Public Const DistribucionDeControlesEnObjetivosDeControl As String = "DistribucionDeControlesEnObjetivosDeControl"

    'Estados para definirDisenador 
    Public Const IngresarOpinionDelDisenador = "IngresarOpinionDelDisenador"

    'Estados para definir situacion actual
    Public Const VerSituacionActual As String = "VerSituacionActual"

    'Estados para definir Plan Manejo Riesgo Residual
    Public Const IngresarAccionDeTratamiento As String = "IngresarAccionDeTratamiento"

    'Estados para Planear el Seguimiento
    Public Const PlanearSeguimiento As String = "PlanearSeguimiento"

    'Estados para Ejecutar el Seguimiento
    Public Const Encargados As String = "Encargados"
    Public Const Alertas As String = "Alertas"

    'Estados para la action futura de Controles
    Public Const AlcanceDeControles As String = "AlcanceDeControles"

    'Estados para definir Especificaciones de Controles
    Public Const AnalisisCostoBeneficio As String = "AnalisisCostoBeneficio"
    Public Const AnalisisCostoEfectividad As String = "AnalisisCostoEfectividad"
    ''' <summary>
    ''' Distinct from DefinirEspecificaciones and DefinirEspecificacionesParaImplantarControles, and
    ''' all three texts must stay different.
    ''' </summary>
    Public Const DefinirEspecificacionesDeControles As String = "DefinirEspecificacionesDeControles"

    'Estados para Elaborarar Guias de autocontrol

    'Sub-Proceso AC Por Escenario - AC por area - AC por estudio
    Public Const ACPorEscenario As String = "ACPorEscenario"
    Public Const ACPorArea As String = "ACPorArea"
    Public Const ACPorEstudio As String = "ACPorEstudio"

    'Estados para Analisis Costo Beneficio y Costo Efectividad de Controles

    'Sub-Proceso Costo Beneficio - Costo Efectividad
    Public Const AnalisisBeneficioControles As String = "AnalisisBeneficioControles"
    Public Const AnalisisEfectividadControles As String = "AnalisisEfectividadControles"

    'Estados para definir Especificaciones de Control
    Public Const DefinirEspecificaciones As String = "DefinirEspecificaciones"

    'Estados para Elaborar Guias de Autocontrol
    Public Const ElaborarGuiasDeAutocontrol As String = "ElaborarGuiasDeAutocontrol"

    ' Consultar Monitoreo SGR
    Public Const ConsultaMonitoreoSGR As String = "ConsultaMonitoreoSGR"
    Public Const ValorarPEyRR As String = "ValorarPEyRR"
    Public Const Seguimiento As String = "Seguimiento"

    'Estados para Monitoreo de controles del proceso de Riesgos
    Public Const AbrirMonitoreo As String = "AbrirMonitoreo"
    Public Const GuiaAutoaseguramiento As String = "GuiaAutoaseguramiento"
    Public Const PlanMejoramiento As String = "PlanMejoramiento"
    Public Const AmenazasSinControles As String = "AmenazasSinControles"
    ''' <summary>
    ''' Separate from SeleccionarLasOficinas. Likewise, ResponderGuiaAutoaseguramiento and
    ''' ResponderGuiaDeAutoaseguramiento are different values, as are AnalisisIncumplimientos and
    ''' AnalisisDeIncumplimientos.
    ''' </summary>
    Public Const SeleccionarOficinas As String = "SeleccionarOficinas"
    Public Const ResponderGuiaAutoaseguramiento As String = "ResponderGuiaAutoaseguramiento"
    Public Const ImprimirGuiaDiligenciada As String = "ImprimirGuiaDiligenciada"
    Public Const AnalisisIncumplimientos As String = "AnalisisIncumplimientos"
    Public Const ValorarPEyRRPorDependencia As String = "ValorarPEyRRPorDependencia"
    Public Const ValorarPEyRRPorOficinas As String = "ValorarPEyRRPorOficinas"
    Public Const ValorarPEyRRPorEscenario As String = "ValorarPEyRRPorEscenario"
    Public Const ValorarPEyRRPorRiesgo As String = "ValorarPEyRRPorRiesgo"
    ''' <summary>
    ''' The mixed case "PErfile" is part of the value and must be matched exactly.
    ''' </summary>
    Public Const ValorarPEyRRPErfileRiesgoPorCategorias As String = "ValorarPEyRRPErfileRiesgoPorCategorias"
    Public Const DefinirImpactoAmenaza As String = "DefinirImpactoAmenaza"
    ''' <summary>
    ''' The suffix 7 keeps this apart from PlanearSeguimiento. The same holds for
    ''' EjecutarSeguimiento7 and EjecutarSeguimiento.
    ''' </summary>
    Public Const PlanearSeguimiento7 As String = "PlanearSeguimiento7"
    Public Const IngresarAccionCorrectiva As String = "IngresarAccionCorrectiva"
    ''' <summary>
    ''' The value contains "ñ", so any copy of it kept elsewhere must preserve that character and
    ''' its encoding.
    ''' </summary>
    Public Const DiseñarAccionesCorrectivas As String = "DiseñarAccionesCorrectivas"
    Public Const IngresarEncargados As String = "IngresarEncargados"
    Public Const EjecutarSeguimientoMonitoreo As String = "EjecutarSeguimientoMonitoreo"
    Public Const SeleccionarLasOficinas As String = "SeleccionarLasOficinas"
    Public Const ResponderGuiaDeAutoaseguramiento As String = "ResponderGuiaDeAutoaseguramiento"
    Public Const AnalisisDeIncumplimientos As String = "AnalisisDeIncumplimientos"
    Public Const ValorarPEyRRHistoricos As String = "ValorarPEyRRHistoricos"
    Public Const EjecutarSeguimiento7 As String = "EjecutarSeguimiento7"
    Public Const GenerarManualAdminriesgos As String = "GenerarManualAdminriesgos"

    'Estados para Monitoreo de controles del proceso de continuidad de negocios
    Public Const AbrirMonitoreoBcp As String = "AbrirMonitoreoBcp"
    Public Const GuiaCumplimientoBcp As String = "GuiaCumplimientoBcp"
    Public Const SelOficBcp As String = "SelOficBcp"
    Public Const ResponderGuiaCumpl As String = "ResponderGuiaCumpl"
    Public Const ImprimirGuiaBcp As String = "ImprimirGuiaBcp"
    Public Const AnalImcpBcp As String = "AnalImcpBcp"
    Public Const ValorarPEyRRBcp As String = "ValorarPEyRRBcp"
    ''' <summary>
    ''' These use "PeyRR" or "PeyRr", while other entries use "PEyRR". Under VB's default binary
    ''' comparison, the case difference makes them unequal strings.
    ''' </summary>
    Public Const ValorarPeyRRTipoArea As String = "ValorarPeyRRTipoArea"
    Public Const ValorarPeyRrArea As String = "ValorarPeyRrArea"
    Public Const ValorarPeyRrEscenario As String = "ValorarPeyRrEscenario"
    Public Const ValorPeyRrCategoria As String = "ValorPeyRrCategoria"
    Public Const HistoricosPeBcp As String = "HistoricosPeBcp"
    Public Const VerExposicionRiesgo As String = "VerExposicionRiesgo"
    Public Const ExpPorTipoArea As String = "ExpPorTipoArea"
    Public Const ExpPorArea As String = "ExpPorArea"
    Public Const ExpPorEscenario As String = "ExpPorEscenario"
    Public Const PlanMejoramientoBcp As String = "PlanMejoramientoBcp"
    Public Const DefAccionesCorrectivas As String = "DefAccionesCorrectivas"
    Public Const PlanearSegBcp As String = "PlanearSegBcp"
    Public Const EjecutarSegBcp As String = "EjecutarSegBcp"
    Public Const CompHistoricos As String = "CompHistoricos"
    Public Const VerAccCorrSinImplat As String = "VerAccCorrSinImplat"
    Public Const VerCompExpRiesgo As String = "VerCompExpRiesgo"

    'Estados para la consulta de resultados del Monitoreo
    Public Const ResultadosMonitoreoBcp As String = "ResultadosMonitoreoBcp"
    Public Const HistoricoMonitoreoBcp As String = "HistoricoMonitoreoBcp"
    Public Const HistoricoExpoRiesgo As String = "HistoricoExpoRiesgo"

End Class
