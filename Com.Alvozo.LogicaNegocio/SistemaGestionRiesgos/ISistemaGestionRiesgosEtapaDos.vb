' Declares the operations a business component must offer for a study's risk categories and
' threats. It covers choosing applicable and critical categories, documenting each threat with its
' vulnerabilities, agents, assets, areas and scenarios, and reading inherent-risk views grouped by
' category, area, scenario, agent and segment. All data passes as typed DataSets or plain Integer,
' Boolean and String values, so callers and implementers share nothing except those DataSet types.
' Many reads have a matching Guardar that takes the same DataSet type, and several queries also
' take an actualizarEstado flag. Nothing in these declarations enforces a call order.
Namespace SistemaGestionRiesgos
''' <summary>
''' Interface para el manejo de procesos de negocio de consultas generales.
''' </summary>
Public Interface ISistemaGestionRiesgosEtapaDos
    ''' <summary>
    ''' Takes both the company and the study, unlike ConsultarCategoriasPorEstudio, which takes only
    ''' the study identifier; both return DsEstudioCategoria.
    ''' </summary>
    Function ConsultarCategoriasRiesgoEmpresa(ByVal IdEmpresa As Integer, ByVal idEstudio As Integer) As DsEstudioCategoria
    Sub GuardarRiesgosAplicables(ByVal dsEstudioCategoria As DsEstudioCategoria)
    ''' <summary>
    ''' Accepts a DsCalificacion but returns a DsEstudioCategoria, so a caller saving a Churman
    ''' rating receives category data back rather than the rating it sent;
    ''' ConsultarCalificacionChurmanPoridEstudio is the read that returns DsCalificacion.
    ''' </summary>
    Function GuardarCalificacionChurman(ByVal calificacion As DsCalificacion) As DsEstudioCategoria
    Function ConsultarCategoriasPorEstudio(ByVal idEstudio As Integer) As DsEstudioCategoria
    Function ConsultarCategoriasCriticasPorEstudio(ByVal idEstudio As Integer) As DsEstudioCategoria
    ''' <summary>
    ''' Differs from ConsultarCategoriasCriticasPorEstudio only by the actualizarEstado argument;
    ''' both return DsEstudioCategoria, so the caller picks between them by whether it wants to pass
    ''' the flag.
    ''' </summary>
    Function ConsultarCategoriasCriticasPorEstudioConManejoEstado(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioCategoria
    Sub GuardarRiesgosCriticos(ByVal dsEstudioCategoria As DsEstudioCategoria)
    Sub AdicionarNumeroParticipante(ByVal idEstudio As Integer, ByVal numeroParticipante As Integer)
    Function ConsultarCalificacionChurmanPoridEstudio(ByVal idEstudio As Integer) As DsCalificacion
    Function ConsultarAmenazasPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioAmenaza
    ''' <summary>
    ''' Threat rows for a study are saved and removed through DsRiesgoAmenazaEstudio, while
    ''' ConsultarAmenazasPorIdEstudio returns DsEstudioAmenaza, so the read result cannot be passed
    ''' straight back to this Sub or to EliminarAmenazasEstudio.
    ''' </summary>
    Sub GuardarAmenazasEstudio(ByVal dsRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio)
    Function ConsultarAmenazaPoridEstudioAndidCategoria(ByVal idEstudio As Integer, ByVal idCategoria As Integer) As DsRiesgoAmenazaEstudio
    Sub EliminarAmenazasEstudio(ByVal dsRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio)
    Function ConsultarEstudioAmenazaPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
    Function ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario(ByVal IdEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario
    ''' <summary>
    ''' The six lookups from here to ConsultarEscenariosAmenaza all take idEstudioAmenaza first, but
    ''' the second Integer differs: idEmpresa for vulnerabilities, agents and assets, idAgente for
    ''' segments, and idEstudio for areas and scenarios. Because every argument is Integer, a
    ''' swapped or wrong identifier compiles without error, so the argument order must be checked by
    ''' hand.
    ''' </summary>
    Function ConsultarVulnerabilidadesAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaVulnerabilidad
    Function ConsultarAgentesAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaAgente
    Function ConsultarSegmentosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idAgente As Integer) As DsEstudioAmenazaSegmento
    Function ConsultarActivosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaActivo
    Function ConsultarAreasAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEstudio As Integer) As DsEstudioAmenazaArea
    Function ConsultarEscenariosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEstudio As Integer) As DsEstudioAmenazaEscenario
    ''' <summary>
    ''' Incidents are read per study threat here. CargarIncidenteSeguridad,
    ''' GuardarIncidenteSeguridad and EliminarIncidenteSeguridad handle one incident by its own
    ''' identifier and use the same DsIncidenteSeguridad type.
    ''' </summary>
    Function ConsultarIncidentesAmenaza(ByVal idEstudioAmenaza As Integer) As DsIncidenteSeguridad
    Function ConsultarTiposRiesgo(ByVal idEmpresa As Integer) As DsTipoRiesgo
    ''' <summary>
    ''' Receives the threat row and five related DataSets in a single call, so a caller must build
    ''' all six before saving. Segments are not part of this call and are saved separately through
    ''' GuardarSegmentoAmenaza.
    ''' </summary>
    Sub GuardarDocumentacionAmenaza(ByVal estudioAmenaza As DsEstudioAmenaza, ByVal dsEstudioAmenazaVulnerabilidad As DsEstudioAmenazaVulnerabilidad, _
    ByVal dsEstudioAmenazaAgente As DsEstudioAmenazaAgente, ByVal dsEstudioAmenazaActivo As DsEstudioAmenazaActivo, _
    ByVal dsEstudioAmenazaArea As DsEstudioAmenazaArea, ByVal dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario)

    ''' <summary>
    ''' Starts the category drill-down. Inherent risk per category for the study comes first, then
    ''' the data and level for one category, then the distribution over loss ranges for a given
    ''' idNivel, and finally the threats in one range. The area and scenario groups below repeat
    ''' this shape with idArea and idEscenario.
    ''' </summary>
    Function ConsultarRiesgoInherentePorCategoriaRiesgo(ByVal idEstudio As Integer) As DsRiesgoAmenazaEstudio
    Function ConsultarNivelRiesgoInherentePorCategoriaRiesgo(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio
    Sub GuardarSegmentoAmenaza(ByVal dsEstudioAmenazaSegmento As DsEstudioAmenazaSegmento)
    Function ConsultarDatosCategoriaRiesgo(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio
    Sub EliminarIncidenteSeguridad(ByVal idIncidenteSeguridad As Integer)
    Function CargarIncidenteSeguridad(ByVal idIncidenteSeguridad As Integer) As DsIncidenteSeguridad
    Sub GuardarIncidenteSeguridad(ByVal incidenteSeguridad As DsIncidenteSeguridad)
    ''' <summary>
    ''' The result type DsRangoPerdidaEstudio is shared by the category, area and scenario
    ''' distributions, which differ only in their second identifier.
    ''' </summary>
    Function ConsultarDistribucionAmenazasEnRangosDePerdida(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio
    ''' <summary>
    ''' Two entry points return the same DsRiesgoAmenazaEstudio: this one is keyed by
    ''' idRiesgoAmenazaEstudio, and the PoridEstudioCategoria variant is keyed by
    ''' idEstudioCategoria.
    ''' </summary>
    Function CargarIdentificadoresDeEstudioAndCategoriaRiesgo(ByVal idRiesgoAmenazaEstudio As Integer) As DsRiesgoAmenazaEstudio
    Function ConsultarAreasPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioArea
    Function ConsultarEscenariosPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioEscenario
    Function ConsultarAmenazasPorCategoria(ByVal idEstudioCategoria As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza

    Function ConsultarAmenazasPorAreaOrganizacional(ByVal idEstudioArea As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
    Function ConsultarAmenazasPorEscenario(ByVal idEstudioEscenario As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza

    Function CargarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria(ByVal idEstudioCategoria As Integer) As DsRiesgoAmenazaEstudio
    Function ConsultarAmenazasPorRangoPerdidaAndCategoria(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio
    ''' <summary>
    ''' In the CeldaSemaforoRI lookups, the valorProbabilidad and valorImpacto pair selects the
    ''' cell. ObtenerColorSemaforoRiesgoInherente takes the same pair plus idEmpresa and returns a
    ''' DsCriticidad for that cell.
    ''' </summary>
    Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoRI(ByVal idEstudioCategoria As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza
    Function ObtenerColorSemaforoRiesgoInherente(ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer, ByVal idEmpresa As Integer) As DsCriticidad

    Function ConsultarAmenazasDeAreaPorCeldaSemaforoRI(ByVal idEstudioArea As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza
    Function ConsultarAmenazasDeEscenarioPorCeldaSemaforoRI(ByVal idEstudioEscenario As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza
    Function ConsultarRiesgoInherentePorAreaOrganizacional(ByVal idEstudio As Integer) As DsEstudioAmenazaArea
    Function ConsultarDatosArea(ByVal idEstudio As Integer, ByVal idArea As Integer) As DsEstudioAmenazaArea
    Function ConsultarNivelRiesgoInherentePorArea(ByVal idEstudio As Integer, ByVal idArea As Integer) As DsEstudioAmenazaArea
    Function CargarIdentificadoresDeEstudioAndAreaOrganizacional(ByVal idEstudioEstudioAmenazaArea As Integer) As DsEstudioAmenazaArea
    Function ConsultarDistribucionAmenazasEnRangosDePerdidaPorArea(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio
    ''' <summary>
    ''' Each grouping returns its own result type: DsEstudioAmenazaArea here, DsRiesgoAmenazaEstudio
    ''' for categories and DsEstudioAmenazaEscenario for scenarios. Code that consumes these views
    ''' cannot treat them interchangeably.
    ''' </summary>
    Function ConsultarAmenazasPorRangoPerdidaAndArea(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idArea As Integer) As DsEstudioAmenazaArea
    Function ConsultarRiesgoInherentePorEscenario(ByVal idEstudio As Integer) As DsEstudioAmenazaEscenario
    Function ConsultarDatosEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As DsEstudioAmenazaEscenario
    Function ConsultarNivelRiesgoInherentePorEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As DsEstudioAmenazaEscenario
    Function CargarIdentificadoresDeEstudioAndEscenario(ByVal idEstudioAmenazaEscenario As Integer) As DsEstudioAmenazaEscenario
    Function ConsultarDistribucionAmenazasEnRangosDePerdidaPorEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio
    Function ConsultarAmenazasPorRangoPerdidaAndEscenario(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idEscenario As Integer) As DsEstudioAmenazaEscenario
    ''' <summary>
    ''' Agent and segment views are keyed by idEstudio plus idAgente, and also idSegmento for
    ''' segments, instead of a single study-level grouping identifier. CargarIdentificadorAgente
    ''' resolves the agent from a segment identifier.
    ''' </summary>
    Function ConsultarRiesgoInherentePorAgenteGenerador(ByVal idEstudio As Integer) As DsEstudioAmenazaAgente
    Function ConsultarAmenazasPorAgenteGenerador(ByVal idEstudio As Integer, ByVal idAgente As Integer) As DsEstudioAmenaza
    Function ConsultarAmenazasDeAgentePorCeldaSemaforoRI(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza
    ''' <summary>
    ''' Returns an Integer rather than a DataSet; ConsultarDelphy reads the Delphy data back by
    ''' study.
    ''' </summary>
    Function GuardarDelphy(ByVal delphy As DsDelphy) As Integer
    Function ConsultarDelphy(ByVal idEstudio As Integer) As DsDelphy
    Function ConsultarRiesgoInherentePorSegmentos(ByVal idEstudio As Integer, ByVal idAgente As Integer) As DsEstudioAmenazaSegmento
    Function ConsultarAmenazasPorAgenteGeneradorAndSegmento(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idSegmento As Integer) As DsEstudioAmenaza
    Function ConsultarAmenazasDeSegmentoPorCeldaSemaforoRI(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idSegmento As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza
    Function CargarIdentificadorAgente(ByVal idSegmento As Integer) As DsEstudioAmenazaAgente
    Function ConsultarAmenazasAndRiesgoInherentePorEstudio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
    Sub GuardarSeleccionAmenazas(ByVal dsSeleccionAmenazas As DsEstudioAmenaza)
    ''' <summary>
    ''' Takes the same DsEstudioAmenazaAlternativa type that
    ''' ConsultarAlternativasTratamientoPorAmenaza returns for one study threat.
    ''' </summary>
    Sub GuardarAlternativaTratamientoAmenaza(ByVal dsAlternativaPorAmenaza As DsEstudioAmenazaAlternativa)
    ''' <summary>
    ''' These checks and their scenario counterpart return only a Boolean for the whole study, not
    ''' the unrelated rows.
    ''' </summary>
    Function ConsultarAreasNoRelacionadasConAmenazas(ByVal idEstudio As Integer) As Boolean
    Function ConsultarEscenariosNoRelacionadasConAmenazas(ByVal idEstudio As Integer) As Boolean
    Function ConsultarAlternativasTratamientoPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaAlternativa
    Function ConsultarRangoImpactoDeCategoriasPorEstudio(ByVal idEstudio As Integer) As DsEstudioCategoria
    ''' <summary>
    ''' This Sub and the ActualizarEstado Subs below take only idEstudio and return nothing, so the
    ''' caller receives no result from the state change.
    ''' </summary>
    Sub FijarEstadoTerminadoDocumentacionAmenazas(ByVal idEstudio As Integer)
    Sub ActualizarEstadoPerfilRiesgoInherentePorAgente(ByVal idEstudio As Integer)
    Sub ActualizarEstadoPerfilRiesgoInherentePorSegmento(ByVal idEstudio As Integer)
    ''' <summary>
    ''' The two Delphy report queries return different DataSet types, DsRangoImpacto and DsDelphy.
    ''' </summary>
    Function ConsultaReporteDelphyUno(ByVal idEstudio As Integer) As DsRangoImpacto
    Function ConsultaReporteDelphyDos(ByVal idEstudio As Integer) As DsDelphy
    Function ConsultarCategoriasDeRiesgoSegunPriorizacion(ByVal idEstudio As Integer) As DsEstudioCategoria
    Function ConsultarCategoriasDeRiesgoSegunPriorizacionPorChurman(ByVal idEstudio As Integer, ByVal idEmpresa As Integer) As DsEstudioCategoria
    Sub ActualizarEstadoPerfilRIPorArea(ByVal idEstudio As Integer)
    Sub ActualizarEstadoPerfilRIPorEscenario(ByVal idEstudio As Integer)
    Sub ActualizarEstadoPerfilRIPorCategoria(ByVal idEstudio As Integer)
    Function ConsultarCategoriasDeRiesgoSinRealizarPriorizacion(ByVal idEstudio As Integer) As DsEstudioCategoria
    Function ConsultarAreasOrgAsociadasAIdEstudio(ByVal idEstudio As Integer) As DsEstudioArea
    ''' <summary>
    ''' Search variants extend the vulnerability, agent and asset lookups with either a description
    ''' String or a numeric identifier. They keep idEstudioAmenaza and idEmpresa as the leading
    ''' arguments.
    ''' </summary>
    Function ConsultarVulnerabilidadesAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal descripcionVulnerabilidad As String) As DsEstudioAmenazaVulnerabilidad
    Function ConsultarVulnerabilidadesAmenazaParaBusquedaPorIdVulnerabilidad(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idVulnerabilidad As Integer) As DsEstudioAmenazaVulnerabilidad
    Function ConsultarAgentesAmenazaParaBusquedaPorIdAgente(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idAgente As Integer) As DsEstudioAmenazaAgente
    Function ConsultarAgentesAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal descricpionAgente As String) As DsEstudioAmenazaAgente
    Function ConsultarActivoAmenazaParaBusquedaPorIdActivo(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idActivo As Integer) As DsEstudioAmenazaActivo
    Function ConsultarActivosAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal descripcionActivo As String) As DsEstudioAmenazaActivo
End Interface
End Namespace
