' Declares the data-access contract for threat records of a study. It covers saving and reading
' them, counting, inserting or removing a threat in a study, and updating control, protection,
' cost, reduction and user values. It also produces SAPE-grouped, monitoring and report result
' sets. Most write operations take an IDataBase from the caller, so several of them can run on the
' same database handle. Several reads come both as a self-contained form and as a ConDb form that
' takes that handle. Results are DsEstudioAmenaza, except the report-style members, which return a
' plain DataSet, and one that returns DsEstudioAmenazaControl.
Imports Com.Alvozo.LogicaNegocio
Imports System.Data
Imports Spring.Data.Core


Namespace SistemaGestionRiesgos
Public Interface IDaoEstudioAmenaza

#Region "Consultas"

    ''' <summary>
    ''' Saves a whole DsEstudioAmenaza through the caller's IDataBase. Passing the same db used for
    ''' the related InsertarAmenaza or EliminarAmenaza calls keeps every step on one handle.
    ''' </summary>
    Function GuardarEstudioAmenaza(ByVal estudioAmenaza As DsEstudioAmenaza, ByVal db As IDataBase) As Integer
    ''' <summary>
    ''' This lookup and the next share a return type but differ in key: this one filters by study,
    ''' the next by a single study-threat record.
    ''' </summary>
    Function ConsultarEstudioAmenazaPoridEstudio(ByVal idEstudio As Integer) As DsEstudioAmenaza
    Function ConsultarEstudioAmenazaPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
    ''' <summary>
    ''' Counts the pair of threat and study through the caller's db. A zero result tells a caller
    ''' the threat is not yet in the study before it calls InsertarAmenaza, which avoids a duplicate
    ''' record.
    ''' </summary>
    Function ContarAmenazaEnEstudioAmenazaPorEstudio(ByVal id As Integer, ByVal idEstudio As Integer, ByVal db As IDataBase) As Integer
    ''' <summary>
    ''' Insert and delete take one TblEstudioAmenazaRow rather than the whole dataset, so that row
    ''' must carry the keys and values of the single record.
    ''' </summary>
    Function InsertarAmenaza(ByVal amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow, ByVal db As IDataBase) As Integer
    Sub EliminarAmenaza(ByVal amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow, ByVal db As IDataBase)
    ''' <summary>
    ''' Unlike the other study-scoped reads here, this one also needs the company identifier.
    ''' </summary>
    Function ConsultarAmenazasAndRiesgoInherentePorEstudio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer) As DsEstudioAmenaza
    Function ActualizarEstudioAmenazaConAmenazasSeleccionadas(ByVal amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow, ByVal db As IDataBase) As Integer
    ''' <summary>
    ''' Same key as ConsultarEstudioAmenazaPoridEstudioAmenaza, but it runs on the caller's
    ''' IDataBase, so it can use the same handle as surrounding writes.
    ''' </summary>
    Function ConsultarEstudioAmenazaPoridEstudioAmenazaConDb(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase) As DsEstudioAmenaza
    Function ConsultarEstudioAmenazaPoridEstudioAndIdAmenaza(ByVal idEstudio As Integer, ByVal idAmenaza As Integer) As DsEstudioAmenaza
    Function ConsultarAmenazasPorIdEstudioQuePasanACuatro(ByVal idEstudio As Integer) As DsEstudioAmenaza
    ''' <summary>
    ''' Sets the Boolean control flag of one study-threat record.
    ''' EliminarValoresDePEyRRAndTieneControlPorAmenaza below clears stored values together with
    ''' this flag.
    ''' </summary>
    Sub ActualizarHayControl(ByVal idEstudioAmenaza As Integer, ByVal tieneControl As Boolean, ByVal db As IDataBase)
    ''' <summary>
    ''' Takes a row of DsEvaluacionProteccionOfrecida instead of DsEstudioAmenaza, so the
    ''' protection-evaluation results reach the study-threat record from that other dataset.
    ''' </summary>
    Function ActualizarProteccionExistenteAndRiesgoResidualEstudioAmenaza(ByVal estudioAmenaza As DsEvaluacionProteccionOfrecida.TblEvaluacionProteccionOfrecidaRow, ByVal db As IDataBase)
    Function ConsultarSAPEdeAmenazasAgrupadoPorIdCategoriaRiesgo(idEstudioCategoria As Integer) As DsEstudioAmenaza
    Function ConsultarAmenazasConPEMayorDeUnoPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioAmenaza
    ''' <summary>
    ''' The values passed as valorRiesgoInherente and valorProteccion together narrow the category's
    ''' threats to those with that pair. The four Monitoreo variants below do the same per category,
    ''' office, area or scenario.
    ''' </summary>
    Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPE(ByVal idEstudioCategoria As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
    Function ConsultarValorProteccionAmenazaPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
    Function CargarEvaluacionAmenazaDespuesDeControlesPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
    Sub GuardarEvaluacionAmenazaDDControles(ByVal estudioAmenaza As DsEstudioAmenaza, ByVal db As IDataBase)
    Function ConsultarComparacionFrecuenciaYRangoAntesYDespuesControles(ByVal idEstudio As Integer) As DsEstudioAmenaza
    Function ConsultarComparacionRiesgoAntesYDespuesControles(ByVal idEstudio As Integer) As DsEstudioAmenaza
    Function ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase) As DsEstudioAmenaza
    Function ConsultarAmenazasParaReporteGraficaAnalisiCostoBeneficio(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
    ''' <summary>
    ''' Returns an untyped DataSet, unlike the typed DsEstudioAmenaza of the lookups by the same
    ''' study key, so callers read its tables without typed rows.
    ''' </summary>
    Function ConsultarEstudioAmenazaPoridEstudioReporte(ByVal idEstudio As Integer) As DataSet
    ''' <summary>
    ''' Takes no IDataBase, so unlike most writes here it cannot join a handle the caller already
    ''' holds.
    ''' </summary>
    Sub GuardarDatosAnalisisCostoBeneficioDeAmenaza(ByVal datosAnalisis As DsEstudioAmenaza)
    Sub ActualizarCostoTotalControlesEnEstudioAmenaza(ByVal idEstudioAmenaza As Integer, ByVal costoTotalControles As Decimal, ByVal db As IDataBase)
    Function ConsultarAmenazasParaRealizarAnalisisCostoEfectividad(ByVal idEstudio As Integer, ByVal db As IDataBase) As DsEstudioAmenaza
    ''' <summary>
    ''' The only member of this interface that returns DsEstudioAmenazaControl rather than a threat
    ''' dataset.
    ''' </summary>
    Function ConsultarAmenazasParaReporteAnalisisCostoEfectividad(ByVal idEstudio As Integer, ByVal db As IDataBase) As DsEstudioAmenazaControl
    Sub ActualizarReduccionAmenaza(ByVal idEstudioAmenaza As Integer, ByVal reduccionAmenaza As Integer, ByVal db As IDataBase)
    ''' <summary>
    ''' SAPE monitoring figures come in four groupings: category, area, office and scenario. Each is
    ''' keyed by the matching study-level identifier, and the ConsultarPromedioPEMonitoreoPor
    ''' members below mirror the same four groupings.
    ''' </summary>
    Function ConsultarSAPEMonitoreoAmenazasAgrupadoPorCategoriaRiesgo(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza
    Function ConsultarSAPEMonitoreoAmenazasAgrupadoPorArea(ByVal idEstudioArea As Integer) As DsEstudioAmenaza
    Function ConsultarSAPEMonitoreoAmenazasAgrupadoPorOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenaza
    Function ConsultarSAPEMonitoreoAmenazasAgrupadoPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza
    Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPEMonitoreo(ByVal idEstudioCategoria As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
    Function ConsultarAmenazasDeOficinaPorCeldaSemaforoSAPEMonitoreo(ByVal idEstudioOficina As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
    Function ConsultarAmenazasDeAreaPorCeldaSemaforoSAPEMonitoreo(ByVal idEstudioArea As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
    Function ConsultarAmenazasDeEscenarioPorCeldaSemaforoSAPEMonitoreo(ByVal idEstudioEscenario As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
    Function ConsultarPromedioPEMonitoreoPorArea(ByVal idEstudioArea As Integer) As DsEstudioAmenaza
    Function ConsultarPromedioPEMonitoreoPorOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenaza
    Function ConsultarPromedioPEMonitoreoPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza
    Function ConsultarPromedioPEMonitoreoPorCategoriaRiesgo(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza
    ''' <summary>
    ''' Paired with GuardarPEyRRDeMonitoreoDeAmenaza: read one threat's values here, then save the
    ''' changed dataset there. The auditoria pair further down has the same shape.
    ''' </summary>
    Function ObtenerPEdeEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
    Sub GuardarPEyRRDeMonitoreoDeAmenaza(ByVal estudioAmenaza As DsEstudioAmenaza)
    ''' <summary>
    ''' Monitoring lookups need company, study and monitoring identifiers together; the next one
    ''' also adds the study-threat and scenario.
    ''' </summary>
    Function ConsultarAmenazasDeMonitoreoConPEMayorDeUnoPorIdEstudio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer) As DsEstudioAmenaza
    Function ConsultarValorProteccionAmenazaEnMonitoreo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza
    Function ConsultarEstudioAmenazaSinControl(ByVal idEstudio As Integer) As DataSet

    Function ReporteAmenazasPorRiesgoCritico(ByVal idEstudio As Integer) As DataSet

    ''' <summary>
    ''' Has the same parameters and return type as CantidadAmenazasPorRangoYNivel further down.
    ''' </summary>
    Function ConsultarNumeroAmenazasPorRangoYNivel(ByVal idEstudio As Integer, ByVal idRango As Integer, ByVal idNivel As Integer) As DsEstudioAmenaza
    'Plan Mejoramiento
    Function ConsultarAmenazasQueRequierenDefinicionImpacto(ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza
    ''' <summary>
    ''' Keyed by both study and improvement plan, while the lookup above uses only the plan
    ''' identifier.
    ''' </summary>
    Function ConsultarAmenazasSinControles(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza

    Function ReporteAmenazaSegmento(ByVal idEstudio As Integer) As DataSet

    Function ConsultarSiAmenazaTieneControl(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
    Sub ActualizarUsuarioDeEstudioAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idUsuario As Integer, ByVal db As IDataBase)

    Function ConsultarAmenazasParaAnalisisCostoBeneficio(ByVal idEstudio As Integer) As DsEstudioAmenaza
    Function ConsultarCostoControlesAndValorActivosPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza

    ''' <summary>
    ''' There are two removal variants on the caller's db: this one clears the stored values, and
    ''' the next also clears the control flag set by ActualizarHayControl.
    ''' </summary>
    Sub EliminarValoresDePEyRRPorAmenaza(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase)
    Sub EliminarValoresDePEyRRAndTieneControlPorAmenaza(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase)

    Function ObtenerPEdeEstudioAmenazaParaAuditoriaCumplControles(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
    Sub GuardarPEyRRDeAuditoriaCumplControlesDeAmenaza(ByVal estudioAmenaza As DsEstudioAmenaza)
    Function ConsultarValorProteccionEnEstudioAmenazaEscenario(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza

#End Region

    Function CantidadAmenazasPorRangoYNivel(ByVal idEstudio As Integer, ByVal idRango As Integer, ByVal idNivel As Integer) As DsEstudioAmenaza

    Function ReporteEstudioAmenazaPoridEstudio(ByVal idEstudio As Integer) As DataSet

    Function ConsultarAmenazasPorEstudio(ByVal idEstudio As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DataSet

    Function ConsultarAmenazasPEyRRPorEstudio(ByVal idEstudio As Integer, ByVal idRiesgoInherente As Integer, ByVal idProteccion As Integer) As DataSet

End Interface
End Namespace
