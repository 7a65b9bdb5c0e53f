' Declares the data-access contract for a study's scenarios. It covers creating, listing and
' deleting them, finding the threats in a scenario, and recording PE and RR per scenario for
' monitoring history and for control-compliance audit history. Both histories follow one pattern:
' a lookup of an existing snapshot on the caller's IDataBase, then an insert or an update of a
' TblEstudioEscenarioRow on that same db. Listing and report queries take only ids and no
' IDataBase.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    Public Interface IDaoEstudioEscenario

#Region "Metodos Estudio_Escanerio"

        Function ConsultarEstudioEscenarioPoridEscenarioAndidEstudio(ByVal idEscenario As Integer, _
                                                                     ByVal idEstudio As Integer) As DsEstudioEscenario

        ''' <summary>
        ''' Takes a whole DsEstudioEscenario with the caller's db. EliminarEstudioEscenario below
        ''' takes one Integer instead.
        ''' </summary>
        Sub EliminarRelacionEscenarioProceso(ByVal dsEscenarioEstudio As DsEstudioEscenario, ByVal db As IDataBase)

        Sub EliminarEstudioEscenario(ByVal id As Integer, ByVal db As IDataBase)

        Function InsertarEstudioEscenario(ByVal estudioEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, _
                                          ByVal db As IDataBase) As Integer

        Function ConsultarEscenariosPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioEscenario

        Function ConsultarAmenazasPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza

        ''' <summary>
        ''' Scenario counterpart of the area query in IDaoEstudioArea, with the same order: record
        ''' id, probability value, impact value.
        ''' </summary>
        Function ConsultarAmenazasPorIdEstudioEscenarioAndValorProbabilidadAndValorImpacto(ByVal idEstudioEscenario As Integer, _
                                                                                           ByVal valorProbabilidad As Integer, _
                                                                                           ByVal valorImpacto As Integer) As DsEstudioAmenaza

        Function ConsultarEstudioEscenarioPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioEscenario

        ''' <summary>
        ''' Shares its name with a member of IDaoEstudioAmenazaEscenario but takes only
        ''' idEstudioEscenario, where that one also takes idEstudioAmenaza.
        ''' </summary>
        Function ContarProteccionExistenteEnEstudioAmenazaEscenario(ByVal idEstudioEscenario As Integer) As Integer

        ''' <summary>
        ''' Takes the whole dataset and no IDataBase.
        ''' </summary>
        Sub GuardarOpinionDiseñador(ByVal estudioEscenario As DsEstudioEscenario)

        Function ConsultarPorcentajesProteccionExistenteAndRiesgoResidualMonitoreoPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioEscenario

        ''' <summary>
        ''' Monitoring and audit profile updates share this shape: one TblEstudioEscenarioRow plus
        ''' the caller's db.
        ''' </summary>
        Sub ActualizarPerfilRiesgoMonitoreoPorEscenario(ByVal datosEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, ByVal db As IDataBase)

        Function ConsultarHistoricoPorIdEstudioEscenario(ByVal idEmpresa As Integer, _
                                                         ByVal idEstudio As Integer, _
                                                         ByVal idEstudioEscenario As Integer, _
                                                         ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo

        ''' <summary>
        ''' Keyed by scenario then monitoring on the caller's db. The insert and update below take
        ''' the same row type and db, so the three can run on one db object.
        ''' </summary>
        Function ConsultarEscenarioEnEstudioEscenarioMonitoreo(ByVal idEstudioEscenario As Integer, _
                                                               ByVal idMonitoreo As Integer, _
                                                               ByVal db As IDataBase) As DsEstudioEscenario

        Function InsertarDatosDePeYRrPorMonitoreo(ByVal datosEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, _
                                                     ByVal db As IDataBase)

        Function ActualizarDatosDePeYRrPorMonitoreo(ByVal datosEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, _
                                                    ByVal db As IDataBase)

        Function ConsultarEscenariosAsociadosAreasDeMonitoreoActual(ByVal idEstudio As Integer) As DsEstudioEscenario

        Function ConsultarDatosDeEscenariosDeMonitoreoActual(ByVal idEstudio As Integer) As DsEstudioEscenario

        Function ReporteProteccionExistenteRiesgoResidualEscenariosDeMonitoreoActual(ByVal idEstudio As Integer) As DsEstudioEscenario

        ''' <summary>
        ''' Runs on the db passed in. The user id is the second Integer.
        ''' </summary>
        Sub ActualizarUsuarioPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer, _
                                                   ByVal idUsuario As Integer, _
                                                   ByVal db As IDataBase)

        Function ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioEscenario

        Function ConsultarDatosDeEscenariosDeAuditoriaCumplControlesActual(ByVal idEstudio As Integer) As DsEstudioEscenario

        Function ConsultarPorcentajesProteccionExistenteAndRiesgoResidualAuditoriaCumplControlesPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioEscenario

        Sub ActualizarPerfilRiesgoAuditoriaCumplControlesPorEscenario(ByVal datosEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, ByVal db As IDataBase)

        ''' <summary>
        ''' Audit twin of ConsultarEscenarioEnEstudioEscenarioMonitoreo, keyed by scenario then
        ''' idPlanAuditoria. It pairs with the insert and update that follow.
        ''' </summary>
        Function ConsultarEscenarioEnEstudioEscenarioAuditoria(ByVal idEstudioEscenario As Integer, _
                                                               ByVal idPlanAuditoria As Integer, _
                                                               ByVal db As IDataBase) As DsEstudioEscenario

        Sub InsertarDatosDePeYRrDeEscenarioParaHistoricoCumplControles(ByVal datosEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, ByVal db As IDataBase)

        Sub ActualizarDatosDePeYRrDeEscenarioParaHistoricoCumplControles(ByVal datosEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, ByVal db As IDataBase)

        ''' <summary>
        ''' Keyed only by idPlanAuditoria, like ConsultarPorcentajeCumplimientoControlesPorAreas in
        ''' IDaoEstudioArea.
        ''' </summary>
        Function ConsultarPorcentajeCumplimientoControlesPorEscenarios(ByVal idPlanAuditoria As Integer) As DsEstudioEscenario

        Function ConsultarHallazgosCumplControlesPorEscenario(ByVal idEstudioEscenario As Integer) As DsHallazgoCumplimientoControl

#End Region

    ''' <summary>
    ''' Same signature as EliminarEstudioEscenario, one Integer and the caller's db; only the name
    ''' tells the two apart.
    ''' </summary>
    Sub EliminarEstudioEscenarioCascada(ByVal idEstudioEscenario As Integer, ByVal db As IDataBase)

    End Interface

End Namespace
