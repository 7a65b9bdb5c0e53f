' Computes and stores BCP monitoring results from compliance guides. It saves answers to guide
' requirements, turns a fully answered guide into an existing-protection percentage and residual
' risk for each key activity of an office, then rolls activity results up to offices and office
' results up to areas, and moves the monitoring workflow steps through the state machine. Each
' public method fetches its data access objects from LocalizadorAccesoDatos on every call, and
' each public method that writes opens, commits or rolls back, and closes its own IDataBase
' transaction. The roll-up depends on order: activity values must be written before an office
' counts as complete, and office values must be written before an area does.
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.Core.MaquinaDeEstados
Namespace GestorBCP
''' <summary>
''' Business manager for the compliance guide of BCP monitoring, reached only through getInstance
''' because the constructor is private.
''' </summary>
Public Class GestorGuiaCumplimiento
    ''' <summary>
    ''' Single shared instance, created lazily by getInstance. The class declares no other fields,
    ''' so this object carries no state from one call to the next.
    ''' </summary>
    Private Shared instance As GestorGuiaCumplimiento = Nothing

    ''' <summary>
    ''' Private so that callers cannot create instances and must go through getInstance.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Permite obtener una instancia del gestor
    ''' </summary>
    ''' <returns>GestorGuiaCumplimiento</returns>
    Public Shared Function getInstance() As GestorGuiaCumplimiento
        ' The first call creates the instance and every later call returns that same object.
        If IsNothing(instance) Then
            instance = New GestorGuiaCumplimiento()
        End If
        Return instance

    End Function

    ''' <summary>
    ''' permite obtener todas las Actividades Claves por oficinas, ya sea PETI O BIA
    ''' que hayan sido configuradas en Biblioteca actividades o Planes de contingencia
    ''' </summary>
    ''' <param name="idOficina"></param>
    ''' <remarks>Para poder responder solo es necesario tener por lo menos 1 actividad de alguna planificación(peti o bia) 
    ''' es decir si por ejemplo no esta planificada ninguna actividad BIA para la oficina no podrá hacerse la guía puesto 
    ''' que no tendria actividades a mostrar. 
    '''</remarks>
    Public Function ConsultarActividadesClaveParaGuiaPorIdOficina(idOficina As Integer, idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento
        ' The DAO is resolved through the service locator on each call instead of being kept in a
        ' field.
        Dim daoGuiaCumpimiento As IDaoGuiaCumplimientoRequerimiento = CType( _
        LocalizadorAccesoDatos.ObtenerServicio _
        (LocalizadorAccesoDatos.DaoGuiaCumplimientoRequerimiento), IDaoGuiaCumplimientoRequerimiento)

        ' The first read yields one row per key activity of the office in this monitoring, and
        ' each row provides the activity id for the recalculation below.
        Dim ds As DsGuiaCumplimientoRequerimiento = daoGuiaCumpimiento.ConsultarActividadesClaveParaGuiaPorIdOficina(idOficina, idMonitoreoBcp)
        ' Reused for every row in the loop that follows.
        Dim idActividadCritica As Integer
        'Actualizar el PE para cada actividad en la oficina:
        For Each reg As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow In ds.TblGuiaCumplimientoRequerimiento
            ' For each activity whose guide requirements are all answered, the call below stores
            ' its protection values. Each call runs and commits its own transaction, so a failure
            ' on a later activity leaves the earlier ones already saved.
            idActividadCritica = reg.idActividadCritica
            ' An activity that still has unanswered requirements is left as it was, because that
            ' method writes only when every requirement has an answer.
            ActualizarProteccionExistentePorActividad(idActividadCritica, idMonitoreoBcp, idOficina)
        Next
        ' The guide is read again so the flag and the values reflect the recalculation above.
        ds = daoGuiaCumpimiento.ConsultarActividadesClaveParaGuiaPorIdOficina(idOficina, idMonitoreoBcp)
        ' Marks activities that already have a protection level as answered. The flag is set only
        ' on the returned rows and is never saved here.
        For Each reg As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow In ds.TblGuiaCumplimientoRequerimiento
            ' A nonzero idProteccionEmpresaMonitoreo exists only after
            ' ActualizarProteccionExistentePorActividad has written the activity, so it serves as
            ' the "fully answered" test.
            If reg.idProteccionEmpresaMonitoreo <> 0 Then
                reg.respondida = True
            End If
        Next
        ' Returns the re-read dataset, which holds the refreshed protection values and the
        ' respondida flags set above.
        Return ds
    End Function


    ''' <summary>
    ''' Returns the requirement rows of the guide for one activity of one office in one monitoring.
    ''' ActualizarProteccionExistentePorActividad uses the same DAO query to score the activity.
    ''' </summary>
    Public Function ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo _
    (idOficina As Integer, idActividadCritica As Integer, idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento
        Dim daoGuiaCumpimiento As IDaoGuiaCumplimientoRequerimiento = CType( _
        LocalizadorAccesoDatos.ObtenerServicio _
        (LocalizadorAccesoDatos.DaoGuiaCumplimientoRequerimiento), IDaoGuiaCumplimientoRequerimiento)
        ' A direct pass-through to the DAO with no added logic.
        Return daoGuiaCumpimiento.ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo(idOficina, idActividadCritica, idMonitoreoBcp)


    End Function


    ''' <summary>
    ''' ya se esta capturando el idRespuestaEmpresa ya no el idRespuesta
    ''' </summary>
    ''' <param name="idGuiaCumplimientoRequerimiento"></param>
    ''' <param name="idRespuestaEmpresa"></param>
    ''' <param name="comentario"></param>
    Public Sub GuardarRtaDePreguntaGuiaParaBcp _
    (idGuiaCumplimientoRequerimiento As Integer, idRespuestaEmpresa As Integer, comentario As String)
        ' Saves the answer to a single guide requirement. The caller passes only the company
        ' answer id, and the generic answer id and its value are looked up from it.
        Dim daoGuiaCumpimiento As IDaoGuiaCumplimientoRequerimiento = CType( _
        LocalizadorAccesoDatos.ObtenerServicio _
        (LocalizadorAccesoDatos.DaoGuiaCumplimientoRequerimiento), IDaoGuiaCumplimientoRequerimiento)

        Dim daoRespuesta As IDaoRespuesta = CType( _
        LocalizadorAccesoDatos.ObtenerServicio _
        (LocalizadorAccesoDatos.DaoRespuesta), IDaoRespuesta)

        Dim db As IDataBase
        Dim ds As New DsGuiaCumplimientoRequerimiento
        ' The lookup must return at least one row, because the code reads row 0. An unknown
        ' idRespuestaEmpresa fails here, before any transaction is opened.
        Dim dsRta As DsRespuesta = daoRespuesta.ConsultarRespuestaPorIdRespuestaEmpresa(idRespuestaEmpresa)
        Dim idRespuesta As Integer = dsRta.TblRespuesta(0).idRespuesta
        ' valorRespuesta is stored with the requirement so that the activity score can later be
        ' summed without further lookups.
        Dim valorRespuesta As Integer = dsRta.TblRespuesta(0).valorRespuesta

        ' Builds a one-row dataset that carries only the fields this save needs and is passed to
        ' the DAO as a single row.
        ds.TblGuiaCumplimientoRequerimiento.AddTblGuiaCumplimientoRequerimientoRow(ds.TblGuiaCumplimientoRequerimiento.NewTblGuiaCumplimientoRequerimientoRow)
        ds.TblGuiaCumplimientoRequerimiento(0).idRespuestaEmpresa = idRespuestaEmpresa
        ds.TblGuiaCumplimientoRequerimiento(0).idRespuesta = idRespuesta
        ds.TblGuiaCumplimientoRequerimiento(0).valorRespuesta = valorRespuesta
        ds.TblGuiaCumplimientoRequerimiento(0).idGuiaCumplimientoRequerimiento = idGuiaCumplimientoRequerimiento
        ds.TblGuiaCumplimientoRequerimiento(0).comentario = comentario
        ' The connection is requested only after all lookups succeed, so an error in the lookup
        ' never leaves a transaction open.
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' The save runs in its own transaction. On failure it is rolled back and the exception is
        ' rethrown to the caller, and the connection is closed in every case.
        Try
            db.BeginTran()
            daoGuiaCumpimiento.GuardarEvaluacionMonitoreoCumplimientoPorRequerimiento(ds.TblGuiaCumplimientoRequerimiento(0), db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Guarda la evaluación de cumplimiento de cada requerimiento de la guía, con el valor
    ''' de la respuesta seleccionada
    ''' </summary>
    ''' <param name="dsGuiaCumplimiento"></param>
    Public Sub GuardarEvaluacionMonitoreoCumplimientoPorRequerimiento _
     (dsGuiaCumplimiento As DsGuiaCumplimientoRequerimiento)

        ' Batch version of GuardarRtaDePreguntaGuiaParaBcp: every row of the caller's dataset is
        ' saved inside a single transaction.
        Dim daoGuiaCumplimientoRequerimiento As IDaoGuiaCumplimientoRequerimiento = CType( _
        LocalizadorAccesoDatos.ObtenerServicio _
        (LocalizadorAccesoDatos.DaoGuiaCumplimientoRequerimiento), IDaoGuiaCumplimientoRequerimiento)

        Dim daoRespuesta As IDaoRespuesta = CType( _
        LocalizadorAccesoDatos.ObtenerServicio _
        (LocalizadorAccesoDatos.DaoRespuesta), IDaoRespuesta)

        ' One connection and one transaction cover the whole batch, so a failure on any row rolls
        ' back all the rows.
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Try
            db.BeginTran()

            ' The rows of the caller's dataset are modified in place, so after the call they hold
            ' the resolved idRespuesta and valorRespuesta.
            For Each reg As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow In dsGuiaCumplimiento.TblGuiaCumplimientoRequerimiento
                ' A zero idRespuestaEmpresa means the requirement has no answer, and its stored
                ' answer id and value are reset to 0.
                If reg.idRespuestaEmpresa <> 0 Then
                    Dim dsRta As DsRespuesta
                    ' The answer lookup runs inside the loop, so an unknown company answer id
                    ' raises an exception that rolls back every row saved before it.
                    dsRta = daoRespuesta.ConsultarRespuestaPorIdRespuestaEmpresa(reg.idRespuestaEmpresa)
                    reg.idRespuesta = dsRta.TblRespuesta(0).idRespuesta
                    reg.valorRespuesta = dsRta.TblRespuesta(0).valorRespuesta
                Else
                    reg.idRespuesta = 0
                    reg.valorRespuesta = 0
                End If

                ' Each row is saved through the shared db, so it takes part in the surrounding
                ' transaction.
                daoGuiaCumplimientoRequerimiento.GuardarEvaluacionMonitoreoCumplimientoPorRequerimiento _
                 (reg, db)

            Next
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Permite actualizar PE y RR en tabla ActividadOFicina por Actividad Bia por oficina por monitoreoBcp
    ''' </summary>
    ''' <param name="idActividadCritica"></param>
    ''' <param name="idMonitoreoBcp"></param>
    ''' <remarks> aquí solo se actualiza para una actividad, cuando ya estuviere respondida (se haya contestado al 100% de los requerimientos)
    ''' </remarks>
    Public Sub ActualizarProteccionExistentePorActividad(idActividadCritica As Integer, idMonitoreoBcp As Integer, idOficina As Integer)
        ' Scores one activity of one office from its guide answers and stores the existing
        ' protection, the residual risk and the protection level that matches the percentage.
        Dim daoGuiaCumplimientoRequerimiento As IDaoGuiaCumplimientoRequerimiento = CType( _
        LocalizadorAccesoDatos.ObtenerServicio _
        (LocalizadorAccesoDatos.DaoGuiaCumplimientoRequerimiento), IDaoGuiaCumplimientoRequerimiento)

        Dim daoProteccionExistenteResidual As IDaoProteccionExistenteRiesgoResidual = CType( _
        LocalizadorAccesoDatos.ObtenerServicio _
        (LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)

        Dim daoOficina As IDaoOficina = CType( _
       LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina), _
       IDaoOficina)

        Dim dsOficina As DsOficina
        Dim db As IDataBase
        Dim cantRta As Integer
        Dim idProteccionEmpresa As Integer
        ' Counts the requirements that have an answer, which are those with a nonzero
        ' idRespuestaEmpresa.
        Dim valorInverso As Integer = 0
        ' Maximum possible score, taking 5 as the top value of each requirement.
        Dim sumatoriaRta As Integer
        ' Running sum of the valorRespuesta of the answered requirements.
        Dim cantRtaRta As Integer = 0
        Dim dsGuiaCumplimiento As DsGuiaCumplimientoRequerimiento =
        daoGuiaCumplimientoRequerimiento.ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo(idOficina, idActividadCritica, idMonitoreoBcp)
        ' The number of requirement rows in the guide for this activity.
        cantRta = dsGuiaCumplimiento.TblGuiaCumplimientoRequerimiento.Count
        sumatoriaRta = cantRta * 5
        ' Unanswered requirements add nothing to the sum and nothing to the answered count.
        For Each reg As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow In dsGuiaCumplimiento.TblGuiaCumplimientoRequerimiento
            If reg.idRespuestaEmpresa <> 0 Then
                cantRtaRta += reg.valorRespuesta
                valorInverso = valorInverso + 1
            End If
        Next
        ' The connection is opened even when nothing will be written, so an incomplete guide just
        ' commits an empty transaction.
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            db.BeginTran()
            ' Writes only when every requirement is answered and there is at least one
            ' requirement. The second condition keeps the percentage below from dividing by a zero
            ' maximum.
            If cantRta = valorInverso AndAlso cantRta > 0 Then


                ' The office's company is needed because the protection level for a percentage is
                ' looked up per company. The code reads row 0, so the office must exist.
                dsOficina = daoOficina.ConsultarDatosOficinaAndArea(idOficina)
                Dim idEmpresa As Integer = dsOficina.TblOficina(0).idEmpresa


                ' Integer "/" in VB yields a Double. For example, 4 requirements answered 5, 3, 4
                ' and 2 give 14 out of 20, which is 0.7 × 100 = 70.
                Dim proteccionExistente As Decimal = (cantRtaRta / sumatoriaRta) * 100

                ' Residual risk is the complement of the protection: 100 − 70 gives 30 in the
                ' example above.
                Dim riesgoResidual As Decimal = (100 - proteccionExistente)

                ' Maps the percentage to the company's protection level. The code uses the first
                ' returned row, so the DAO must return at least one match for any value from 0 to
                ' 100.
                Dim dsProteccionExistente As DsProteccionRiesgo = daoProteccionExistenteResidual.ConsultarIdProteccionEmpresaPorPorcentajePE _
                (proteccionExistente, idEmpresa)

                idProteccionEmpresa = dsProteccionExistente.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

                ' A one-row dataset carrying only the keys and the three computed values for the
                ' DAO update.
                Dim dsActividadOficina As New DsActividadOficina()
                dsActividadOficina.TblActividadOficina.AddTblActividadOficinaRow(dsActividadOficina.TblActividadOficina.NewTblActividadOficinaRow)
                dsActividadOficina.TblActividadOficina(0).idActividadCritica = idActividadCritica
                dsActividadOficina.TblActividadOficina(0).idOficina = idOficina
                dsActividadOficina.TblActividadOficina(0).idProteccionEmpresaMonitoreo = idProteccionEmpresa
                dsActividadOficina.TblActividadOficina(0).proteccionExistenteMonitoreo = proteccionExistente
                dsActividadOficina.TblActividadOficina(0).riesgoResidualMonitoreo = riesgoResidual

                ' This nonzero idProteccionEmpresaMonitoreo is what
                ' ConsultarActividadesClaveParaGuiaPorIdOficina and
                ' ActualizarProteccionExistentePorOficina later treat as "activity answered".
                daoGuiaCumplimientoRequerimiento.ActualizarProteccionExistentePorActividad(dsActividadOficina.TblActividadOficina(0), db)
            End If
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the guide requirement row identified by idGuia, straight from the DAO.
    ''' </summary>
    Public Function ConsultarFilaGuiaCumplimientoReqPoridGuia(idGuia As Integer) As DsGuiaCumplimientoRequerimiento
        Dim daoGuiaCumpimiento As IDaoGuiaCumplimientoRequerimiento = CType( _
        LocalizadorAccesoDatos.ObtenerServicio _
        (LocalizadorAccesoDatos.DaoGuiaCumplimientoRequerimiento), IDaoGuiaCumplimientoRequerimiento)
        Return daoGuiaCumpimiento.ConsultarFilaGuiaCumplimientoReqPoridGuia(idGuia)
    End Function

    ''' <summary>
    ''' permite actualizar proteccion existenete y riesgo residual para toda Oficina por monitoreoBcp
    ''' </summary>
    ''' <param name="idMonitoreoBcp"></param>
    Public Sub ActualizarProteccionExistentePorOficina(idMonitoreoBcp As Integer)

        ' Goes through every office selected for the monitoring and recalculates the office values
        ' only when all its key activities already have a protection level.
        Dim dsGuiaCumplimiento As DsGuiaCumplimientoRequerimiento
        Dim dsOficinaMonitoreoBcp As DsOficinaMonitoreoBcp
        Dim daoGuiaCumplimiento As IDaoGuiaCumplimientoRequerimiento = CType( _
        LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoRequerimiento), _
        IDaoGuiaCumplimientoRequerimiento)

        Dim daoOficinaMonitoreoBcp As IDaoOficinaMonitoreoBcp = CType( _
       LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaMonitoreoBcp), _
       IDaoOficinaMonitoreoBcp)

        Dim db As IDataBase = CType( _
        LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), _
        IDataBase)
        Dim cantActividades As Integer
        Dim actividadesRespondidas As Integer = 0

        ' The offices selected for this monitoring, one row per office.
        dsOficinaMonitoreoBcp = daoOficinaMonitoreoBcp.ConsultarAreasOficinasSeleccionadasParaMonitoreo(idMonitoreoBcp)
        For Each reg As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp
            ' Both counters are reset for each office so that counts never carry over from the
            ' previous office.
            cantActividades = 0
            actividadesRespondidas = 0
            ' The same query the guide screen uses, giving one row per key activity of the office.
            dsGuiaCumplimiento = daoGuiaCumplimiento.ConsultarActividadesClaveParaGuiaPorIdOficina _
            (reg.idOficina, idMonitoreoBcp)
            cantActividades = dsGuiaCumplimiento.TblGuiaCumplimientoRequerimiento.Count


            For Each actividad As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow In dsGuiaCumplimiento.TblGuiaCumplimientoRequerimiento
                ' A nonzero protection level means that ActualizarProteccionExistentePorActividad
                ' has already scored the activity.
                If actividad.idProteccionEmpresaMonitoreo <> 0 Then
                    actividadesRespondidas = actividadesRespondidas + 1
                End If
            Next

            ' An office with no key activities also passes this test, because 0 equals 0.
            If cantActividades = actividadesRespondidas Then
                ' Each complete office gets its own transaction. A failure rethrows and stops the
                ' loop, while offices committed earlier stay saved.
                Try
                    db.BeginTran()
                    CalcularPeyRrPorOficinaPorMonitoreo(reg.idOficina, idMonitoreoBcp, db)
                    db.CommitTran()
                Catch ex As Exception
                    db.RollbackTran()
                    Throw ex
                Finally
                    db.Close()
                End Try

            End If

        Next

    End Sub

    ''' <summary>
    ''' Permite calcular (promedio) y actualiza pe y rr por oficina por monitoreoBcp
    ''' </summary>
    ''' <param name="idOficina"></param>
    ''' <param name="idMonitoreoBcp"></param>
    ''' <param name="db"></param>
    Protected Sub CalcularPeyRrPorOficinaPorMonitoreo _
    (idOficina As Integer, idMonitoreoBcp As Integer, db As IDataBase)
        ' Works inside the caller's transaction and never commits or closes db itself.
        Dim daoProteccionExistenteResidual As IDaoProteccionExistenteRiesgoResidual = CType( _
       LocalizadorAccesoDatos.ObtenerServicio _
       (LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)

        Dim dsOficina As DsOficina
        Dim daoOficina As IDaoOficina = CType( _
      LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina), _
      IDaoOficina)

        Dim daoOficinaMonitoreoBcp As IDaoOficinaMonitoreoBcp = CType( _
      LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaMonitoreoBcp), _
  IDaoOficinaMonitoreoBcp)

        'Traemos el idEmpresa por medio de la oficina:
        dsOficina = daoOficina.ConsultarDatosOficinaAndArea(idOficina)
        ' The code reads row 0, so the office must exist. Its company chooses the protection scale
        ' used below.
        Dim idEmpresa As Integer = dsOficina.TblOficina(0).idEmpresa

        'Obtener PE por oficina:

        Dim dsOficinasM As DsOficinaMonitoreoBcp = daoOficinaMonitoreoBcp.ObtenerPEdeOficinaMonitoreoBcp(idOficina)
        Dim protexistentePE As Decimal = dsOficinasM.TblOficinaMonitoreoBcp(0).protExistenteMonitoreo
        ' Residual risk is 100 minus the office protection. For example, a protection of 62.5
        ' gives 37.5.
        Dim protexistenteRbasicoRR As Decimal = (100 - protexistentePE)
        'Traer el idProteccionEmpresa de la protección existente obtenida 
        Dim dsProteccionExistente As DsProteccionRiesgo = daoProteccionExistenteResidual.ConsultarIdProteccionEmpresaPorPorcentajePE _
        (protexistentePE, idEmpresa)

        ' The first matching protection level for the company is used, so the DAO must return a
        ' row for the percentage.
        Dim idproteccionEmpresa As Integer = dsProteccionExistente.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

        ' A one-row dataset carrying the keys and the values for the office update.
        Dim ds As New DsOficinaMonitoreoBcp

        ds.TblOficinaMonitoreoBcp.AddTblOficinaMonitoreoBcpRow(ds.TblOficinaMonitoreoBcp.NewTblOficinaMonitoreoBcpRow)
        ds.TblOficinaMonitoreoBcp(0).idMonitoreoBcp = idMonitoreoBcp
        ds.TblOficinaMonitoreoBcp(0).idOficina = idOficina
        ds.TblOficinaMonitoreoBcp(0).idProteccionEmpresaMonitoreo = idproteccionEmpresa
        ds.TblOficinaMonitoreoBcp(0).proteccionExistenteMonitoreo = protexistentePE
        ds.TblOficinaMonitoreoBcp(0).riesgoResidualMonitoreo = protexistenteRbasicoRR

        ' Writing a nonzero protection level for the office lets
        ' ActualizarProteccionExistentePorArea count this office as answered.
        daoOficinaMonitoreoBcp.ActualizarProteccionExistentePorOficina(ds.TblOficinaMonitoreoBcp(0), db)
    End Sub


    ''' <summary>
    ''' For each area selected in the monitoring, averages the protection of its offices and stores
    ''' the area values, but only when every office in the area is scored.
    ''' </summary>
    Public Sub ActualizarProteccionExistentePorArea(idMonitoreoBcp As Integer)


        Dim dsAreasMonitoreoBcp As DsAreaMonitoreoBcp
        Dim daoAreaMonitoreoBcp As IDaoAreaMonitoreoBcp = CType( _
        LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp), _
        IDaoAreaMonitoreoBcp)

        Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = CType( _
        LocalizadorAccesoDatos.ObtenerServicio _
        (LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)

        Dim daoOficina As IDaoOficina = CType( _
       LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina), _
       IDaoOficina)

        Dim dsOficiMonitoreo As DsOficinaMonitoreoBcp
        Dim daoOficinaMonBcp As IDaoOficinaMonitoreoBcp = CType( _
       LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaMonitoreoBcp), _
       IDaoOficinaMonitoreoBcp)

        Dim db As IDataBase = CType( _
        LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), _
               IDataBase)
        Dim cantOficinas As Integer
        Dim idArea As Integer
        Dim idEmpresa As Integer
        Dim cantOficinasRespondidas As Integer = 0
        ' Areas selected for this monitoring. Each area is processed and committed on its own.
        dsAreasMonitoreoBcp = daoAreaMonitoreoBcp.ConsultarAreasSeleccionadasEnMonitoreo(idMonitoreoBcp)
        For Each areaMon As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dsAreasMonitoreoBcp.TblAreaMonitoreoBcp
            idArea = areaMon.idArea
            ' Counters and sums are reset for each area so that no values carry over between
            ' areas.
            cantOficinas = 0
            cantOficinasRespondidas = 0
            Dim sumaProtecExistPe As Decimal = 0.0
            Dim protecciionExistPEPromedio As Decimal = 0.0
            Dim riesResidualRRPromedio As Decimal = 0.0
            ' Offices selected for monitoring in the area. The query receives the area id only.
            dsOficiMonitoreo = daoOficinaMonBcp.ConsultarOficinasSeleccionadasParaMonitoreoPorArea(idArea)

            cantOficinas = dsOficiMonitoreo.TblOficinaMonitoreoBcp.Count

            For Each oficinaMono As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In dsOficiMonitoreo.TblOficinaMonitoreoBcp
                ' The company is taken from the office rows, so after the loop it is the company
                ' of the last office. This matters when the protection level is looked up below.
                idEmpresa = oficinaMono.idEmpresa
                ' For an Integer, comparing with Nothing means comparing with 0, so only offices
                ' with a stored protection level count and add to the sum.
                If oficinaMono.idProteccionEmpresaMonitoreo <> Nothing Then
                    cantOficinasRespondidas = cantOficinasRespondidas + 1
                    sumaProtecExistPe = sumaProtecExistPe + oficinaMono.proteccionExistenteMonitoreo
                End If
            Next

            Try
                db.BeginTran()

                ' The condition cantOficinas > 0 keeps the average from dividing by zero when an
                ' area has no offices.
                If cantOficinas = cantOficinasRespondidas AndAlso cantOficinas > 0 Then
                    'Acá se calcula Pe del area aunque sean numericos(riesgos)
                    'entonces acá haríamos el promedio de proteccion existente y riesgo residual:
                    protecciionExistPEPromedio = (sumaProtecExistPe / cantOficinas)
                    riesResidualRRPromedio = (100 - protecciionExistPEPromedio)
                    ' Maps the area average to the company's protection level, using the first row
                    ' returned.
                    Dim dsProteccionExistente As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE _
                                (protecciionExistPEPromedio, idEmpresa)

                    Dim idProteccionEmpresaMonitoreo As Integer = dsProteccionExistente.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa


                    Dim ds As New DsAreaMonitoreoBcp
                    ds.TblAreaMonitoreoBcp.AddTblAreaMonitoreoBcpRow(ds.TblAreaMonitoreoBcp.NewTblAreaMonitoreoBcpRow)
                    ds.TblAreaMonitoreoBcp(0).idArea = idArea
                    ds.TblAreaMonitoreoBcp(0).idMonitoreoBcp = idMonitoreoBcp
                    ds.TblAreaMonitoreoBcp(0).idProteccionEmpresaMonitoreo = idProteccionEmpresaMonitoreo
                    ds.TblAreaMonitoreoBcp(0).proteccionExistenteMonitoreo = protecciionExistPEPromedio
                    ds.TblAreaMonitoreoBcp(0).riesgoResidualMonitoreo = riesResidualRRPromedio

                    ' Written through the area DAO on the current transaction. An area with an
                    ' unscored office commits without any change.
                    daoAreaMonitoreoBcp.ActualizarProteccionExistentePorArea(ds.TblAreaMonitoreoBcp(0), db)
                End If
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try

        Next


    End Sub

    ''' <summary>
    ''' Marks the office-selection step of the company's MonitoreoBcp process as done. Both state
    ''' changes share one transaction, so either both are applied or neither is.
    ''' </summary>
    Public Sub ActualizarEstadoSeleccionOficinasParaMonitoreo(idEmpresa As Integer)
        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Try
            db.BeginTran()
            ' The step is set to finalizada first and then to terminada, in this order.
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia _
            (idEmpresa, "MonitoreoBcp", "SelOficBcp", EstadoPosible.finalizada, db)
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia _
            (idEmpresa, "MonitoreoBcp", "SelOficBcp", EstadoPosible.terminada, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Only estado 2 (some guides answered: the step stays in study) and 3 (all answered: the step
    ''' finishes) change the workflow. Any other value commits an empty transaction.
    ''' </summary>
    Public Sub ActualizarEstadoResponderGuiaMonitoreo(idEmpresa As Integer, estado As Integer)
        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Try
            ' Both checks use the same transaction and are independent, but a single estado value
            ' can match at most one of them.
            db.BeginTran()
            If estado = 2 Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia _
                (idEmpresa, "MonitoreoBcp", "ResponderGuiaCumpl", EstadoPosible.EnEstudio, db)
            End If
            If estado = 3 Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia _
                (idEmpresa, "MonitoreoBcp", "ResponderGuiaCumpl", EstadoPosible.terminada, db)
            End If

            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Marks the step for printing the filled-in guide as done, with the same two state changes as
    ''' the other steps, in one transaction.
    ''' </summary>
    Public Sub ActualizarEstadoImprimierGuiaCumpDiligenciada(idEmpresa As Integer)
        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Try
            db.BeginTran()

            ' finalizada comes first and terminada second.
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia _
            (idEmpresa, "MonitoreoBcp", "ImprimirGuiaBcp", EstadoPosible.finalizada, db)
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia _
            (idEmpresa, "MonitoreoBcp", "ImprimirGuiaBcp", EstadoPosible.terminada, db)

            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Marks the step for analysing the reasons for non-compliance as done, with the same
    ''' finalizada-then-terminada sequence in one transaction.
    ''' </summary>
    Public Sub ActualizarEstadoMotivosIncumplimientoRequerimientos(idEmpresa As Integer)
        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Try
            db.BeginTran()

            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia _
            (idEmpresa, "MonitoreoBcp", "AnalImcpBcp", EstadoPosible.finalizada, db)
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia _
            (idEmpresa, "MonitoreoBcp", "AnalImcpBcp", EstadoPosible.terminada, db)

            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the filled-in guides of the company for one monitoring, built by the DAO for the
    ''' report, with no extra processing.
    ''' </summary>
    Public Function GenerarReporteGuiasBcpDiligenciadas(idEmpresa As Integer, idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento
        Dim dao As IDaoGuiaCumplimientoRequerimiento = CType( _
       LocalizadorAccesoDatos.ObtenerServicio _
       (LocalizadorAccesoDatos.DaoGuiaCumplimientoRequerimiento), IDaoGuiaCumplimientoRequerimiento)

        Return dao.GenerarGuiasCumplimientoReqDiligenciada(idEmpresa, idMonitoreoBcp)
    End Function
End Class
End Namespace
