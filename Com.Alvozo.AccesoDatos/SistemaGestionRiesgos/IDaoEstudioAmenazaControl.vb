' Declares the data-access contract between study threats and controls. It covers saving, reading,
' selecting and removing threat-control links, and storing control costs, contribution and
' reduction. It also covers protection and risk values and report DataSets grouped by scenario,
' area, risk category, agent and segment. The ObtenerValor members return one Integer or String
' for a grouping, and the Reporte members return a DataSet, several as a summary and Detalle pair.
' Most writes take the caller's IDataBase, so a sequence of link changes can share one handle.
Imports Com.Alvozo.LogicaNegocio
Imports Spring.Data.Core


Namespace SistemaGestionRiesgos
Public Interface IDaoEstudioAmenazaControl

#Region "Consultas"

    ''' <summary>
    ''' Saves one link row on the caller's db. ConsultarExistenciaDeControlesPorAmenaza checks a
    ''' threat and control pair on a db, so a caller can avoid saving the same link twice.
    ''' </summary>
    Function GuardarRelacionEstudioAmenazaControl(ByVal estudioAmenazaControl As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow, ByVal db As IDataBase) As Integer
    ''' <summary>
    ''' The ConDb form runs on the caller's handle; the next member, with the same key, runs on its
    ''' own.
    ''' </summary>
    Function ConsultarEstudioAmenazaControlPorIdEstudioAmenazaConDb(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase) As DsEstudioAmenazaControl
    Function ConsultarEstudioAmenazaControlPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
    ''' <summary>
    ''' Removes one link by its own identifier. EliminarRelacionesDeAmenazaConControles instead
    ''' takes a study-threat identifier.
    ''' </summary>
    Sub EliminarRelacionEstudioAmenazaControl(ByVal idEstudioAmenazaControl As Integer, ByVal db As IDataBase)
    ''' <summary>
    ''' Keyed by study-control rather than study-threat, and runs on the caller's db.
    ''' </summary>
    Function ConsultarEstudioAmenazaControlPorIdEstudioControl(ByVal idEstudioControl As Integer, ByVal db As IDataBase) As DsEstudioAmenazaControl
    Function ConsultarControlesDeEmpresaAndEstudioAmenaza(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
    Function ConsultarEstudioAmenazaControlPorIdEstudioAmenazaAndIdAmenazaControlconDb(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase) As DsEstudioAmenazaControl
    Function ConsultarEstudioAmenazaControlConIdEstudioAmenazaControlConDb(ByVal idEstudioAmenazaControl As Integer, ByVal db As IDataBase) As DsEstudioAmenazaControl
    ''' <summary>
    ''' Takes the study and control identifiers with the caller's db. Unlike most lookups here, it
    ''' is keyed by control rather than by threat.
    ''' </summary>
    Function ConsultarOtrasRelacionesDelControlConOtrasAmenazas(ByVal idEstudio As Integer, ByVal idControl As Integer, ByVal db As IDataBase) As DsEstudioAmenazaControl
    Function ConsultarControlesSeleccionadosPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase) As DsEstudioAmenazaControl
    Function ConsultarControlesSeleccionadosPorAmenazaAnalisisCostoBeneficio(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
    ''' <summary>
    ''' Saves costs from a whole DsEstudioAmenazaControl on the caller's db, not from a single row.
    ''' </summary>
    Function GuardarCostosControl(ByVal costosControl As DsEstudioAmenazaControl, ByVal db As IDataBase)
    ''' <summary>
    ''' Three members on one threat: this one reads the controls,
    ''' ConsultarSumatoriaDeEfectividadControlPorAmenaza reads a summed effectiveness, and
    ''' ActualizarAporteAndReduccionControl writes a row's contribution and reduction on the
    ''' caller's db.
    ''' </summary>
    Function ConsultarControlesParaCalcularAporteControlPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
    Function ConsultarSumatoriaDeEfectividadControlPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
    Sub ActualizarAporteAndReduccionControl(ByVal aporteReduccionControl As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow, ByVal db As IDataBase)
    ''' <summary>
    ''' Counts the threats referencing one control through the caller's db.
    ''' </summary>
    Function ConsultarTotalAmenazasPorControl(ByVal idControl As Integer, ByVal db As IDataBase)
    Function ConsultarAmenazasAsociadasAlControl(ByVal idControl As Integer, ByVal idEstudio As Integer) As DsEstudioAmenazaControl
    ''' <summary>
    ''' The only member returning DsGuiaAutoaseguramientoControl, and it is keyed by study area
    ''' rather than by threat.
    ''' </summary>
    Function ConsultarAmenazasYControlesParaGuia(ByVal idEstudioArea As Integer, ByVal db As IDataBase) As DsGuiaAutoaseguramientoControl
    ''' <summary>
    ''' Updates the selection state carried by one link row on the caller's db.
    ''' </summary>
    Sub ActualizarSeleccionDeControlesPorAmenaza(ByVal seleccionControl As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow, ByVal db As IDataBase)

    Function ReporteIdentificacionControlesPorAmenaza(ByVal IdEstudio As Integer) As DataSet
    Function ReporteGuiaParaIdentificarAplicacionControlesPorEscenarios(ByVal IdEmpresa As Integer, ByVal IdEstudio As Integer) As DataSet
    Function ReporteListaControlesEstudio(ByVal IdEstudio As Integer) As DataSet
    Function ReporteListaControlesEscenario(ByVal IdEstudio As Integer) As DataSet
    Function ReporteListaControlesPorAreaOrganizacional(ByVal IdEstudio As Integer) As DataSet
    Function ReporteListaControlesPorCategoriaRiesgo(ByVal IdEstudio As Integer) As DataSet
    Function ReporteControlesQueSatisfacenObjetivosDeControl(ByVal IdEstudio As Integer) As DataSet
    Function ReporteResumenPEyRRAreasAgrupadasPorEscenarios(ByVal IdEstudio As Integer) As DataSet
    Function ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle(ByVal IdEstudio As Integer) As DataSet
    ''' <summary>
    ''' This overload takes study and scenario. The three-argument overload below adds an area, and
    ''' the number of arguments decides which one is called.
    ''' </summary>
    Function ObtenerValorProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As Integer
    Function ObtenerValorProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdArea As Integer) As Integer
    ''' <summary>
    ''' Takes study and category. The overload further down puts a scenario between them.
    ''' </summary>
    Function ObtenerValorProteccionCategoriaRiesgo(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As Integer
    Function ReporteResumenPEyRREscenariosAgrupadosPorCategorias(ByVal IdEstudio As Integer) As DataSet
    Function ObtenerValorProteccionCategoriaRiesgo(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdCategoriaRiesgo As Integer) As Integer
    Function ReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle(ByVal IdEstudio As Integer) As DataSet
    Function ReporteResumenPEyRRCategoriasAgrupadosPorEscenarios(ByVal IdEstudio As Integer) As DataSet
    Function ObtenerValorProteccionEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As Integer
    Function ReporteResumenPEyRRCategoriasAgrupadosPorEscenariosDetalle(ByVal IdEstudio As Integer) As DataSet
    Function ObtenerValorProteccionCategoriaRiesgoEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdCategoriaRiesgo As Integer) As Integer
    Function ObtenerValorProteccionArea(ByVal idEstudio As Integer, ByVal idArea As Integer) As Integer
    Function ReporteResumenPEyRREscenariosAgrupadosPorAreas(ByVal IdEstudio As Integer) As DataSet
    Function ObtenerValorProteccionAreaEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal idArea As Integer) As Integer
    Function ReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle(ByVal IdEstudio As Integer) As DataSet
    Function ReporteResumenPEyRRAreasAgrupadasPorCategorias(ByVal IdEstudio As Integer) As DataSet
    ''' <summary>
    ''' Takes arguments in the order study, area, category, with no scenario parameter.
    ''' </summary>
    Function ObtenerValorProteccionCategoriaRiesgoEscenarioArea(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal IdCategoriaRiesgo As Integer) As Integer
    Function ReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle(ByVal IdEstudio As Integer) As DataSet
    Function ObtenerValorProteccionAreaCategoria(ByVal idEstudio As Integer, ByVal idArea As Integer) As Integer
    Function ReporteResumenPEyRRCategoriasAgrupadosPorAreas(ByVal IdEstudio As Integer) As DataSet
    ''' <summary>
    ''' Takes study, area, category and scenario. The two-argument overload below takes only study
    ''' and category.
    ''' </summary>
    Function ObtenerValorProteccionCategoriaRiesgoArea(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal IdCategoriaRiesgo As Integer, ByVal idEscenario As Integer) As Integer
    Function ObtenerValorProteccionCategoriaRiesgoArea(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As Integer
    Function ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle(ByVal IdEstudio As Integer) As DataSet
    Function ReporteEstadisticaConstrolesPorClaseEstudio(ByVal IdEstudio As Integer) As DataSet
    Function ReporteEstadisticaConstrolesPorTipoEstudio(ByVal IdEstudio As Integer) As DataSet
    ''' <summary>
    ''' Returns one DataTable rather than a DataSet. It selects threats by a risk value and a
    ''' protection value within one scenario of a study, and ConsultaAmenazasPorAreaRiesgoProteccion
    ''' does the same for one study area.
    ''' </summary>
    Function ConsultaAmenazasPorEscenarioRiesgoProteccion(ByVal RiesgoAntesControles As Integer, ByVal ProteccionExistente As Integer, ByVal idEscenario As Integer, ByVal IdEstudio As Integer) As DataTable
    Function ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario(ByVal IdEstudio As Integer) As DataSet
    Function ConsultaAmenazasPorAreaRiesgoProteccion(ByVal RiesgoAntesControles As Integer, ByVal ProteccionExistente As Integer, ByVal IdEstudioArea As Integer) As DataTable
    Function ReporteProteccionExistenteYRiesgoResidualSAPEPorArea(ByVal IdEstudio As Integer) As DataSet
    Function ReporteProteccionExistenteYRiesgoResidualSAPEPorCategoria(ByVal IdEstudio As Integer) As DataSet
    Function ObtenerValorProteccionEscenarioObjetivo(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As Integer
    Function ReporteObjetivosControlPorEscenariosDetalle_NeedDataSource(ByVal IdEstudio As Integer) As DataSet
    Function ReporteEstadisticasPorTipoControlEscenario(ByVal IdEstudio As Integer) As DataSet
    Function ReporteEstadisticasPorClaseDeControlEscenario(ByVal IdEstudio As Integer) As DataSet
    Function ReporteEstadisticasPorClaseDeControlArea(ByVal IdEstudio As Integer) As DataSet
    Function ReporteEstadisticasPorTipoControlArea(ByVal IdEstudio As Integer) As DataSet
    Function ReporteEstadisticasPorClaseDeControlRiesgo(ByVal IdEstudio As Integer) As DataSet
    Function ReporteEstadisticasPorTipoDeControlRiesgo(ByVal IdEstudio As Integer) As DataSet
    Function ReportePlaneacionDelSeguimiento(ByVal idPlanMejoramientogeneral As Integer) As DataSet
    ''' <summary>
    ''' Agent risk comes before and after controls, and ObtenerValorRiesgoInherenteSegmento and
    ''' ObtenerValorRiesgoDespuesControlesSegmento give the same pair per segment.
    ''' </summary>
    Function ObtenerValorRiesgoInherenteAgente(ByVal idEstudio As Integer, ByVal idAgente As Integer) As Integer
    ''' <summary>
    ''' The only member returning String. It maps a numeric risk value to its description for a
    ''' company, so the same value can give different text for different idEmpresa.
    ''' </summary>
    Function ObtenerDescripcionRiesgoInherente(ByVal valor As Integer, ByVal idEmpresa As Integer) As String
    Function ObtenerValorRiesgoDespuesControlesAgente(ByVal idEstudio As Integer, ByVal idAgente As Integer) As Integer
    Function ReporteEvaluacionAmenazasPorAgente(ByVal IdEstudio As Integer) As DataSet
    Function ObtenerValorRiesgoInherenteSegmento(ByVal idEstudio As Integer, ByVal idSegmento As Integer) As Integer
    Function ObtenerValorRiesgoDespuesControlesSegmento(ByVal idEstudio As Integer, ByVal idSegmento As Integer) As Integer
    Function ReporteEvaluacionAmenazasPorSegmento(ByVal IdEstudio As Integer) As DataSet
    Function ReporteResumenEvaluacionAmenazasPorAgenteYSegmento(ByVal IdEstudio As Integer) As DataSet
    Function ReporteSeguimientoAccionesTratamientoPorEstado(ByVal idPlanMejoramientoGeneral As Integer) As DataSet
    ''' <summary>
    ''' Reads the links of one threat for the cost factor, without a db.
    ''' </summary>
    Function ConsultarEstudioAmenazaControlPorIdEstudioAmenazaParaCalcularFactorCosto(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
    Function ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales(ByVal idEstudio As Integer) As DataSet
    Function ReporteControlesManualesEjecutadosPorAreasOrganizacionales(ByVal idEstudio As Integer) As DataSet
    Function ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles(ByVal idEstudio As Integer) As DataSet
    ''' <summary>
    ''' Existence checks have different keys: this one uses threat and control on a db, the check
    ''' for updating a threat uses the threat alone on a db, and the check for the relation adds
    ''' amenaza-control and scenario. ConsultarExistenciaAmenazaEnEstudioAmenazaControl uses threat
    ''' and scenario without a db.
    ''' </summary>
    Function ConsultarExistenciaDeControlesPorAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idControl As Integer, ByVal db As IDataBase) As DsEstudioAmenazaControl
    Function ConsultarControlesDeAmenazaPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
    Function ConsultarExistenciaDeControlesPorAmenazaParaActualizarEstudioAmenaza(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase) As DsEstudioAmenazaControl
    Function ConsultarExistenciaDeRelacionEntreEstudioAmenazaAndAmenazaControl(ByVal idEstudioAmenaza As Integer, ByVal idAmenazaControl As Integer, ByVal idEstudioEscenario As Integer, ByVal db As IDataBase) As DsEstudioAmenazaControl
    Function ConsultarCostoTotalDeControl(ByVal idEstudioAmenazaControl As Integer) As DsEstudioAmenazaControl
    Function ConsultarExistenciaAmenazaEnEstudioAmenazaControl(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaControl
    ''' <summary>
    ''' There are two ways to withdraw a threat's controls on the caller's db: delete them here, or
    ''' update them with ActulizarRelacionesDeAmenazaConControlesEnFalso.
    ''' </summary>
    Sub EliminarRelacionesDeAmenazaConControles(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase)
    Sub ActulizarRelacionesDeAmenazaConControlesEnFalso(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase)
    Function ConsultarControlesDeAmenazaPorIdEstudioAmenazaConDb(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase) As DsEstudioAmenazaControl
    ''' <summary>
    ''' Searches the company's controls for a threat by description, and the next by control
    ''' identifier, like the asset and agent searches.
    ''' </summary>
    Function ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorDescripcion(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer, ByVal descripcionControl As String) As DsEstudioAmenazaControl
    Function ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorIdControl(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer, ByVal idControl As Integer) As DsEstudioAmenazaControl
    ''' <summary>
    ''' Shares its name with a member of IDaoEstudioAmenaza but takes company, study and scenario,
    ''' and returns a DataSet.
    ''' </summary>
    Function ConsultarAmenazasSinControles(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idEscednario As Integer) As DataSet
    ''' <summary>
    ''' Needs company, study, monitoring and improvement plan identifiers together.
    ''' </summary>
    Function PlaneacionDelSeguimientoAccionMejora(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DataSet
#End Region

    ''' <summary>
    ''' Uses Int32 and System.Data.DataSet, as do the members after it. It is keyed by company and
    ''' study.
    ''' </summary>
    Function EscenariosSinAmenazas(ByVal idEmpresa As Int32, ByVal idEstudio As Int32) As System.Data.DataSet

    Function AmenazaParaAsignarControl(ByVal idEmpresa As Int32, ByVal idEstudio As Int32, ByVal idEstudioEscenario As Int32) As System.Data.DataSet

    ''' <summary>
    ''' Takes idControl as a String alongside the description text, unlike the Integer control
    ''' identifiers elsewhere here.
    ''' </summary>
    Function ControlesPorAmenaza(ByVal idEmpresa As Int32, ByVal idEstudio As Int32, ByVal idEstudioAmenaza As Int32, ByVal idEstudioEscenario As Int32, ByVal idControl As String, ByVal descripcionControl As String) As System.Data.DataSet

    ''' <summary>
    ''' The parameter is typed as Object, so any value compiles at the call site.
    ''' </summary>
    Function EstudioEscenarioEnAccionTratamiento(ByVal idAccionTratamiento As Object) As System.Data.DataSet

    ''' <summary>
    ''' Keyed only by study and takes no IDataBase, so it does not run on a handle the caller holds.
    ''' </summary>
    Sub ActualizaEscenarioAmenazaControl(ByVal idEstudio As Integer)

End Interface
End Namespace
