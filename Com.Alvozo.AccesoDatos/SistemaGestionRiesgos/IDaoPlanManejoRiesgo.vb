Imports Com.Alvozo.LogicaNegocio


Namespace SistemaGestionRiesgos

    ''' <summary>
    ''' Declares data access for risk-handling and improvement plans. A general plan holds
    ''' per-threat rows keyed by study threat and study scenario. Single rows are saved or deleted
    ''' with a caller-supplied IDataBase. Queries select the threats that need a plan, the threats
    ''' to refresh when a plan is updated (plain or for a monitoring), and the state of threats
    ''' during follow-up. The mitigation and stage-seven variants are keyed by company, study,
    ''' monitoring and general plan ids together.
    ''' </summary>
    Public Interface IDaoPlanManejoRiesgo
        Function ConsultarPlanMejoramientoAmenazaPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudio As Integer) As DsPlanMejoramientoAmenaza
        Function GuardarPlanMejoramientoAmenaza(ByVal fila As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow, ByVal db As IDataBase)
        Function ConsultarAmenazasQueRequierenPlanManejoRiesgo(ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza
        Function ConsultarAmenazaEnEjecutarSeguimiento(ByVal idPlanMejoramientoAmenaza As Integer) As DsPlanMejoramientoAmenaza
        ''' <summary>
        ''' Takes the whole dataset but no IDataBase, unlike the row-level save and delete.
        ''' </summary>
        Sub GuardarEfectividadYEstadoRiesgo(ByVal planMejoramientoAmenaza As DsPlanMejoramientoAmenaza)
        Function ConsultarDatosPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer) As DsPlanMejoramientoAmenaza
        Function ConsultarAmenazasParaActualizarPlanMejoramientoAmenaza(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' Checks whether a study threat and study scenario pair already sits in a general plan. It
        ''' takes an IDataBase, so it can run on the same object as GuardarPlanMejoramientoAmenaza
        ''' or EliminarPlanMejoramientoAmenaza.
        ''' </summary>
        Function ConsultarExistenciaDeAmenazaEnPlanMejoramientoAmenaza(ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer, ByVal db As IDataBase) As DsPlanMejoramientoAmenaza
        Sub EliminarPlanMejoramientoAmenaza(ByVal fila As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow, ByVal db As IDataBase)
        ''' <summary>
        ''' Returns follow-up rows for one scenario of a general plan; the stage-seven version
        ''' further below adds company, study and monitoring ids to that same key.
        ''' </summary>
        Function ConsultarAmenazasYEstadoEnEjecutarSeguimiento(ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudioEscenario As Integer) As DsPlanMejoramientoAmenaza
        Function ConsultarPlanMejoramientoGeneralPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer) As DsPlanMejoramientoGeneral
        Function ConsultarAmenazasParaActualizarPlanMejoramientoAmenazaDeMonitoreo(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza
        Function ConsultarAmenazasQueRequierenPlanMitigacionRiesgo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza
        Function ConsultarAmenazasQueRequierenPlanMejoramientoEtapaSiete(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' Looks up whether a general plan of the given plan type already exists for a study,
        ''' returning the plan dataset.
        ''' </summary>
        Function ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo(ByVal idEstudio, ByVal tipoPlan) As DsPlanMejoramientoGeneral
        Function ConsultarAmenazasYEstadoEnEjecutarSeguimientoEtapa7(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudioEscenario As Integer) As DsPlanMejoramientoAmenaza

        'Metodo que permite consultar las amenazas para el plan de mitigación de riesgos.
        Function ConsultarAmenazasYEstadoEnEjecutarSeguimientoParaAuditoria(ByVal idPlanMejoramientoGeneral As Integer) As DsPlanMejoramientoAmenaza
    End Interface

End Namespace
