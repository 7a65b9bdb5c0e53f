' Declares the configuration contract for a company's risk-management catalogues: loss ranges,
' threat frequencies, impacted factors, threats, controls, assets, agents and segments, risk
' categories, scenarios, vulnerabilities, risk models, and the probability, impact, treatment and
' monitoring scales. Most catalogues follow one pattern. A Consultar call lists rows for a company
' id, Buscar calls search by identifier or text, and Cargar fetches one row by its id into a typed
' dataset. Guardar persists a whole typed dataset, and Eliminar removes a row by id. Link tables
' are read by the parent id, added from a dataset and removed by the link's own id.
Imports System.Data
Imports System.Data.SqlClient
Imports Com.Alvozo.Datos

Namespace Configuracion
''' <summary>
''' Every member works on ADO.NET datasets, mostly typed ones from Com.Alvozo.Datos, so implementers
''' and callers exchange whole table sets rather than entity objects.
''' </summary>
Public Interface IConfiguracionElementoSGR

    'Funciones para la gestión de rangos de perdida 
    Function ConsultarRangos(ByVal IdEmpresa As Integer, ByVal idTipoImpacto As Integer) As DataSet
    ''' <summary>
    ''' Loss ranges are saved in the same DsRangoPerdida shape that CargarRango returns, while
    ''' ConsultarRangos lists them per company and impact type as an untyped DataSet.
    ''' </summary>
    Sub GuardarRango(ByVal rango As DsRangoPerdida)
    Function CargarRango(ByVal IdRango As Integer) As DsRangoPerdida
    ''' <summary>
    ''' Deleting a range takes only its id and no user id, unlike the threat, control, objective and
    ''' category deletes further down.
    ''' </summary>
    Sub EliminarRango(ByVal IdRango As Integer)

    'Funciones para la gestión de Frecuencia de Ocurrencia de la amenaza
    Function ConsultarFrecuenciaAmenaza(ByVal IdEmpresa As Integer) As DataSet
    ''' <summary>
    ''' Returns the typed frequency dataset that GuardarFrecuenciaAmenaza, declared below among the
    ''' factor members, writes back.
    ''' </summary>
    Function CargarFrecuenciaAmenaza(ByVal IdFrecuencia As Integer) As DsFrecuenciaOcurrencia

    'Funciones para la gestión de Factor de Impactado en la organización
    Function ConsultarFactorI(ByVal IdEmpresa As Integer) As DataSet
    Sub GuardarFactorI(ByVal factorI As DsFactorImpactado)
    Function CargarFactorI(ByVal IdFactorI As Integer) As DsFactorImpactado
    Sub EliminarFactorI(ByVal IdFactorI As Integer)
    Sub GuardarFrecuenciaAmenaza(ByVal frecuenciaA As DsFrecuenciaOcurrencia)

    'Nivel de Riesgo
    Function ConsultarRiesgoInherentePorValorImpactoAndValorProbabilidad(ByVal idEmpresa As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsRiesgoInherente

    'Gestion de Amenazas
    Function ConsultarAmenazas(ByVal IdEmpresa As Integer) As DsAmenaza
    ''' <summary>
    ''' Requires a user id alongside the threat id; controls, control objectives and categories use
    ''' the same two-argument delete.
    ''' </summary>
    Sub EliminarAmenaza(ByVal IdAmenaza As Integer, ByVal idUsuario As Integer)
    ''' <summary>
    ''' Both searches take the company id, but in swapped positions: identifier first here, and
    ''' company first in the description search.
    ''' </summary>
    Function BuscarAmenazaPorIdentificador(ByVal idAmenaza As Integer, ByVal idEmpresa As Integer) As DsAmenaza
    Function BuscarAmenazaPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsAmenaza

    'Gestion de Controles
    Function ConsultarControles(ByVal IdControl As Integer) As DsControl
    Function ConsultarControlesPorEmpresa(ByVal IdEmpresa As Integer) As DsControl
    Function BuscarControlPorIdentificador(ByVal idControl As Integer, ByVal idEmpresa As Integer) As DsControl
    Function BuscarControlPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcionControl As String) As DsControl
    ''' <summary>
    ''' Declares no return type, so it returns Object and callers must convert the result; the extra
    ''' tipoPlan integer is passed along with the control dataset.
    ''' </summary>
    Function GuardarControl(ByVal control As DsControl, ByVal tipoPlan As Integer)
    Sub EliminarControl(ByVal idControl As Integer, ByVal idUsuario As Integer)

    Function CargarAmenaza(ByVal idAmenaza As Integer) As DsAmenaza
    Sub GuardarAmenaza(ByVal amenaza As DsAmenaza)

    'Gestión de Objetivo de los controles
    Function ConsultarObjetivosControlPorEmpresa(ByVal IdEmpresa As Integer) As DsObjetivoControl

    ''' <summary>
    ''' The class and effectiveness scales read here are saved together through
    ''' GuardarParametrizacionControles, which takes both datasets in one call.
    ''' </summary>
    Function ConsultarClaseControl(ByVal idEmpresa As Integer) As DsClaseControl
    Function ConsultarEfectividad(ByVal idEmpresa As Integer) As DsEfectividadControl
    ''' <summary>
    ''' Takes no company id, so control types come back unfiltered by company.
    ''' </summary>
    Function ConsultarTipoControl() As DsTipoControl

    'Gestion de Objetivo de los controles
    Function BuscarObjetivoControlPorIdentificador(ByVal idObjetivo As Integer) As DsObjetivoControl
    ''' <summary>
    ''' Unlike the other description searches, this one is narrowed by an objective id rather than a
    ''' company id.
    ''' </summary>
    Function BuscarObjetivoControlPorDescripcion(ByVal idObjetivo As Integer, ByVal descripcionObjetivo As String) As DsObjetivoControl
    Function GuardarObjetivoControl(ByVal objetivo As DsObjetivoControl)
    Sub EliminarObjetivoControl(ByVal IdObjetivo As Integer, ByVal idUsuario As Integer)

    'Gestión de Activo Impactado
    Function ConsultarActivos(ByVal idEmpresa As Integer) As DsActivoImpactado
    Sub EliminarActivo(ByVal idActivo As Integer)
    Function BuscarActivoPorIdentificador(ByVal idActivo As Integer, ByVal idEmpresa As Integer) As DsActivoImpactado
    Function BuscarActivoPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsActivoImpactado
    Function CargarActivo(ByVal idActivo As Integer) As DsActivoImpactado
    Sub GuardarActivo(ByVal activo As DsActivoImpactado)

    'Gestión de Agentes Generadores de Amenazas
    Function ConsultarAgentes(ByVal idEmpresa As Integer) As DsAgenteGenerador
    Sub EliminarAgente(ByVal idAgente As Integer)
    Function BuscarAgentePorIdentificador(ByVal idAgente As Integer, ByVal idEmpresa As Integer) As DsAgenteGenerador
    Function BuscarAgentePorNombre(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsAgenteGenerador

    'Gestión de Categoria de Riesgos
    Function ConsultarCategorias(ByVal IdEmpresa As Integer) As DsCategoriaRiesgo
    Sub EliminarCategoria(ByVal IdCategoria As Integer, ByVal idUsuario As Integer)
    Function BuscarCategoriaPorIdentificador(ByVal idCategoria As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
    Function BuscarCategoriaPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsCategoriaRiesgo

    Function CargarAgente(ByVal idAgente As Integer) As DsAgenteGenerador
    ''' <summary>
    ''' Returns Object because no return type is declared; compare GuardarCategoria below, which
    ''' returns Integer.
    ''' </summary>
    Function GuardarAgente(ByVal agente As DsAgenteGenerador)

    ''' <summary>
    ''' Segments are listed by an agent id, not by company; CargarNombreAgentePorIdSegmento goes the
    ''' other way, from a segment id to agent data.
    ''' </summary>
    Function ConsultarSegmentos(ByVal idAgente As Integer) As DsSegmento
    Sub EliminarSegmento(ByVal IdSegmento As Integer)
    Function CargarSegmento(ByVal idSegmento As Integer) As DsSegmento
    Sub GuardarSegmento(ByVal segmento As DsSegmento)

    Function CargarCategoria(ByVal idCategoria As Integer) As DsCategoriaRiesgo
    ''' <summary>
    ''' The only Guardar member of this interface declared to return Integer.
    ''' </summary>
    Function GuardarCategoria(ByVal categoria As DsCategoriaRiesgo) As Integer

    ' --------- Gestión de Modelos de Gestión de Riesgos
    Function ConsultarModRiesgos(ByVal idEmpresa As Integer) As DsModRiesgo

    'Gestión de Escenarios 
    Function ConsultarEscenarios(ByVal IdTipoEscenario As Integer, ByVal IdEmpresa As Integer) As DsEscenario
    Function ConsultarEscenariosPorProceso(ByVal IdTipoEscenario As Integer, ByVal IdEmpresa As Integer, ByVal idEstudio As Integer) As DsEscenario
    Sub EliminarEscenario(ByVal IdEscenario As Integer)
    Function BuscarEscenarioPorIdentificador(ByVal idEscenario As Integer, ByVal idEmpresa As Integer, ByVal idTipoEscenario As Integer) As DsEscenario
    Function BuscarEscenarioPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String, ByVal idTipoEscenario As Integer) As DsEscenario

    'Gestión de Escenarios - relación con las categorías de riesgo
    Function CargarEscenario(ByVal idEscenario As Integer) As DsEscenario
    Sub GuardarEscenario(ByVal escenario As DsEscenario)
    ''' <summary>
    ''' Category-threat links are read by category id and added from a DsRiesgoAmenaza dataset. A
    ''' link is removed by its own idRiesgoAmenaza, not by the category or threat id.
    ''' </summary>
    Function ConsultarRelacionCategoriaAmenaza(ByVal idCategoria As Integer) As DsRiesgoAmenaza

    Sub EliminarRelacionCategoriaAmenaza(ByVal idRiesgoAmenaza As Integer)
    Sub EstablecerRelacionCategoriaAmenaza(ByVal riesgoAmenaza As DsRiesgoAmenaza)

    'Gestión de Escenarios - relación con los puntos que el evento debe afectar
    Function ConsultarRelacionEscenarioObjetivo(ByVal idEscenario As Integer) As DsEscenarioObjetivo
    ''' <summary>
    ''' Scenario-objective links follow the same pattern: read by scenario id, delete by link id,
    ''' add from a dataset.
    ''' </summary>
    Sub EliminarRelacionEscenarioObjetivo(ByVal idEscenarioObjetivo As Integer)
    Sub EstablecerRelacionEscenarioObjetivo(ByVal escenarioObjetivo As DsEscenarioObjetivo)

    ''''' probabilidad e impacto ''''''
    Sub GuardarParametrizacionControles(ByVal dsClase As DsClaseControl, ByVal dsEfectividad As DsEfectividadControl)
    ''' <summary>
    ''' Probability and impact scales are read separately but written in one call,
    ''' GuardarParametrizacionProbImpacto, which takes both datasets.
    ''' </summary>
    Function ConsultarProbabilidad(ByVal idEmpresa As Integer) As DsProbabilidad
    Function ConsultarImpactoDescendiente(ByVal idEmpresa As Integer) As DsImpacto
    Function ConsultarImpacto(ByVal idEmpresa As Integer) As DsImpacto
    Sub GuardarParametrizacionProbImpacto(ByVal dsProbabilidad As DsProbabilidad, ByVal dsImpacto As DsImpacto)
    '''''' parametrizacion tratamiento '''''''''''
    Function ConsultarAlternativaTratamiento(ByVal idEmpresa As Integer) As DsAlternativaTratamiento ' consulta de dataset alternativa
    Sub GuardarParametrizacionAlternativaTratamientoRiesgo(ByVal dsAlternativa As DsAlternativaTratamiento) ' guarda cambios efectuados en parametrizacion de alternativas

    'Parametros de Monitoreo
    Sub GuardarParametrosMonitoreo(ByVal manejabilidadRiesgo As DsManejabilidadRiesgoResidual, ByVal estadoRiesgo As DsEstadoRiesgo, ByVal efectividadATratamiento As DsEfectividadTratamiento, ByVal prioridadRecomendacion As DsPrioridadAccionTratamiento, ByVal estadoRecomendacion As DsEstadoRecomendacion)

    'Gestión de Amenazas - relación con los controles
    Function ConsultarRelacionAmenazaControl(ByVal idAmenaza As Integer) As DsAmenazaControl
    ''' <summary>
    ''' Threat-control links are removed by the link id, added from a DsAmenazaControl dataset and
    ''' listed by threat id.
    ''' </summary>
    Sub EliminarRelacionAmenazaControl(ByVal idAmenazaControl As Integer)
    Sub EstablecerRelacionAmenazaControl(ByVal amenazaControl As DsAmenazaControl)

    'Respuesta
    Function ConsultarRespuesta(ByVal idEmpresa As Integer) As DsRespuesta
    Function CargarNombreAgentePorIdSegmento(ByVal IdSegmento As Integer) As DsAgenteGenerador


    ''' <summary>
    ''' Both arguments are DsEscenario datasets, including the one named idEstudio, so it is passed
    ''' as dataset data rather than a bare integer.
    ''' </summary>
    Sub GuardarEscenarioProceso(ByVal estudioProceso As DsEscenario, ByVal idEstudio As DsEscenario)
    ''' <summary>
    ''' Loads, per company, the DsProteccionRiesgo dataset that the next member saves back.
    ''' </summary>
    Function CargarParametrosPeyRr(ByVal idEmpresa As Integer) As DsProteccionRiesgo
    Sub GuardarParametrizacionProteccionExistenteRiesgoResidual(ByVal dsEvaluacionAmenazas As DsProteccionRiesgo)

    Sub GuardarParametrosRespuesta(ByVal dsRespuesta As DsRespuesta)

    'Riesgo Inherente
    Function ConsultarRiesgoInherente(ByVal idEmpresa As Integer) As DsRiesgoInherente
    Sub GuardarParametrizacionRiesgoInherente(ByVal dsRiesgo As DsRiesgoInherente)

    'Gestión de vulnerabilidades
    Function ConsultarVulnerabilidades(ByVal IdEmpresa As Integer) As DsVulnerabilidad
    Function BuscarVulnerabilidadPorIdentificador(ByVal idVulnerabilidad As Integer, ByVal idEmpresa As Integer) As DsVulnerabilidad
    Function BuscarVulnerabilidadPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsVulnerabilidad
    Function CargarVulnerabilidad(ByVal idVulnerabilidad As Integer) As DsVulnerabilidad
    Sub GuardarVulnerabilidad(ByVal vulnerabilidad As DsVulnerabilidad)
    Sub EliminarVulnerabilidad(ByVal idVulnerabilidad As Integer)
    ''' <summary>
    ''' Returns category-threat links like ConsultarRelacionCategoriaAmenaza, but also takes a study
    ''' id.
    ''' </summary>
    Function ConsultarRiesgoAmenazaPoridCategoriaRiesgoYNoEstudio(ByVal idCategoriaRiesgo As Integer, ByVal idEstudio As Integer) As DsRiesgoAmenaza

    ''' <summary>
    ''' Save only: no member of this interface reads DsTipoRiesgo.
    ''' </summary>
    Sub GuardarTipoRiesgo(ByVal tipoRiesgo As DsTipoRiesgo)

    'Efectividad de las acciones de tratamiento
    Function ConsultarEfectividadAccionesTratamiento(ByVal idEmpresa As Integer) As DsEfectividadTratamiento

    ''' <summary>
    ''' GuardarParametrosMonitoreo writes all of these monitoring scales together, taking each of
    ''' their datasets in one call.
    ''' </summary>
    Function ConsultarManejabilidadRiesgoResidual(ByVal idEmpresa As Integer) As DsManejabilidadRiesgoResidual
    Function ConsultarEstadoRiesgo(ByVal idEmpresa As Integer) As DsEstadoRiesgo
    Function ConsultarEstadoRecomendacion(ByVal idEmpresa As Integer) As DsEstadoRecomendacion
    Function ConsultarPrioridadAccionesTratamiento(ByVal idEmpresa As Integer) As DsPrioridadAccionTratamiento
    Function ConsultarControlPorIdControl(ByVal idControl As Integer) As DsControl
    Function ConsultarEstadoRecomedacionPorIdEstadoAccion(ByVal idEstadoAccion As Integer) As DsEstadoRecomendacion


    Function ConsultarIdentificadorEstadoRecomendacion(ByVal idEmpresa As Integer, ByVal valorRecomendacion As Integer) As DsEstadoRecomendacion

    Function ConsultarRespuestaPorIdRespuestaEmpresa(ByVal idRespuestaEmpresa As Integer) As DsRespuesta

    Function ConsultarNivelesRiesgo() As DsCriticidad

    'Costo de los Controles
    Function ConsultarCostoControles() As DsCostoControl
    ''' <summary>
    ''' Cost factors are listed without a company id, loaded by factor id and saved as a
    ''' DsCostoControl dataset.
    ''' </summary>
    Function CargarDatosCostoControl(ByVal idFactorCostoControl As Integer) As DsCostoControl
    Sub GuardarCostoControl(ByVal costo As DsCostoControl)

    'Gestión de Modelo de Riesgos
    Sub EliminarModeloRiesgo(ByVal idModeloRiesgo As Integer)
    Function CargarModeloRiesgoPorIdModelo(ByVal IdModeloRiesgo As Integer) As DsModRiesgo
    Sub GuardarModeloRiesgo(ByVal modeloRiesgo As DsModRiesgo)

    Function ConsultarFrecuenciaAplicacionControlPorEmpresaParaConfiguracion(ByVal idEmpresa As Integer) As DsFrecuenciaAplicacionControl
    Function ConsultarCategoriasPorModeloRiesgo(ByVal idModRiego As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
    ''' <summary>
    ''' Returns DsModelo, a different dataset from the DsModRiesgo used by the risk-model members,
    ''' and takes no company id.
    ''' </summary>
    Function ConsultarModelos() As DsModelo
End Interface
End Namespace
