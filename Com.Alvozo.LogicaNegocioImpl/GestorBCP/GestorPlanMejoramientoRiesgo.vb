' Manages the improvement plan for a business continuity monitoring cycle. It adds critical
' activities to the plan and removes them, gives each activity a "terminado" flag based on its
' improvement actions, and moves steps of the "MonitoreoBcp" state machine to Iniciado or
' Terminado. Every method gets its DAOs and database object from LocalizadorAccesoDatos. Writes
' that must succeed together run between BeginTran and CommitTran; any exception rolls them back
' and is rethrown, and the connection is closed in Finally. The three activity queries follow one
' pattern: load the activities that need a plan, flag each row, and, where requested, mark the
' step Terminado only when every row is flagged.
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio


Namespace GestorBCP
    ''' <summary>
    ''' Has one shared instance, reached through getInstance. The class keeps no state besides that
    ''' reference, so each call relies only on its arguments and on what the DAOs return.
    ''' </summary>
    Public Class GestorPlanMejoramientoRiesgo
        Private Shared instance As GestorPlanMejoramientoRiesgo = Nothing
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Creates the instance on the first call; every later call returns that same object.
        ''' </summary>
        Public Shared Function getInstance() As GestorPlanMejoramientoRiesgo
            If IsNothing(instance) Then
                instance = New GestorPlanMejoramientoRiesgo()
            End If

            Return instance
        End Function

        ''' <summary>
        ''' Marks the step "VerAccCorrSinImplat" as Iniciado and then as Terminado without checking
        ''' any condition. Both transitions use the same db, so they commit together or are rolled
        ''' back together.
        ''' </summary>
        Public Sub ActualizarEstadoPasoAccionesMejDeMonitoreoAnterior(idEmpresa As Integer)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                db.BeginTran()
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "VerAccCorrSinImplat", EstadoPosible.Iniciado, db)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "VerAccCorrSinImplat", EstadoPosible.Terminado, db)

                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Passes the call straight to the activity-monitoring DAO; no transaction is opened here.
        ''' </summary>
        Public Function ConsultarPEActividadesSeleccionadasEnMonitoreoActual(idEmpresa As Integer, _
                                                                    idMonitoreoBcp As Integer) As DsActividadMonitoreo
            Dim objDao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
            Return objDao.ConsultarPEActividadesSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)

        End Function

        ''' <summary>
        ''' Passes the call straight to the plan DAO and returns its dataset unchanged.
        ''' </summary>
        Public Function ConsultarExistenciaDeActividadEnPlanMejoramientoBcp(idActividadCritica As Integer, idMonitoreoBcp As Integer) As DsPlanMejoramientoBcp
            Dim objDao As IDaoPlanMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoBcp)
            Return objDao.ConsultarExistenciaDeActividadEnPlanMejoramientoBcp(idActividadCritica, idMonitoreoBcp)
        End Function

        ''' <summary>
        ''' The insert is delegated without a transaction object from this class, so it runs outside
        ''' any BeginTran/CommitTran block here.
        ''' </summary>
        Public Sub AdicionarActividadEnPlanMejoramientoBcp(idEmpresa As Integer, _
                                                       idMonitoreoBcp As Integer, _
                                                       idActividadCritica As Integer)
            Dim objDao As IDaoPlanMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoBcp)
            objDao.AdicionarActividadEnPlanMejoramientoBcp(idEmpresa, _
                                                           idMonitoreoBcp, _
                                                           idActividadCritica)
        End Sub

        ''' <summary>
        ''' Removes one activity from the plan, together with its associated actions, inside one
        ''' transaction. It then looks up the earlier monitoring of the company.
        ''' </summary>
        Public Sub EliminarActividadEnPlanMejoramientoBcp(idPlanMejoramientoBcp As Integer, idMonitoreoBcp As Integer, idEmpresa As Integer)

            Dim daoPlanMejoramiento As IDaoPlanMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoBcp)
            Dim daoMonitoreo As IDaoMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoBcp)
            Dim dbMonitoreo As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' This read happens before BeginTran and is not given dbMonitoreo. Its row count only
            ' decides whether the delete of the associated actions is issued.
            Dim dsAccionesMejoramiento As DsAccionMejoramientoBcp = daoPlanMejoramiento.ConsultarAccionesDeMejoraAsociadasAActidivad(idPlanMejoramientoBcp)
            Dim dsActividadesEliminar As DsAccionMejoramientoBcp
            Dim idMonitoreoEliminado As Integer
            Dim dsMoniotoreos As DsMonitoreoBcp
            Try

                dbMonitoreo.BeginTran()

                ' Associated actions are deleted first and the plan row second. Both deletes use
                ' dbMonitoreo, so a failure in either one undoes both.
                If dsAccionesMejoramiento.TblAccionMejoramientoBcp.Count > 0 Then
                    daoPlanMejoramiento.EliminarAccionesAsociadasAActividadPorIdPlanMejoramientoBcp(idPlanMejoramientoBcp:=idPlanMejoramientoBcp, _
                                                                                                    db:=dbMonitoreo)
                End If
                daoPlanMejoramiento.EliminarActividadEnPlanMejoramientoBcp(idPlanMejoramientoBcp:=idPlanMejoramientoBcp, _
                                                                           db:=dbMonitoreo)

                ' Scans every monitoring of the company and keeps the id of the last row whose
                ' anterior is True; rows with a null anterior are skipped. Example: rows (10,
                ' True), (11, False), (12, True) give 12. If no row matches, idMonitoreoEliminado
                ' stays 0.
                dsMoniotoreos = daoMonitoreo.ConsultarMonitoreosExistentesPorEmpresa(idEmpresa, dbMonitoreo)
                If dsMoniotoreos.TblMonitoreoBcp.Count > 0 Then
                    For Each monitoreoBcpRow As DsMonitoreoBcp.TblMonitoreoBcpRow In dsMoniotoreos.TblMonitoreoBcp
                        If Not monitoreoBcpRow.IsanteriorNull AndAlso monitoreoBcpRow.anterior = True Then
                            idMonitoreoEliminado = monitoreoBcpRow.idMonitoreoBcp
                        End If
                    Next

                    ' Asks for plan activities that belong neither to the earlier monitoring found
                    ' above (0 when none was found) nor to idMonitoreoBcp.
                    dsActividadesEliminar = daoPlanMejoramiento.ConsultarActividadesDePlanQueNoEstanEnMonitoreoActualNiAnterior(idMonitoreoEliminado, idMonitoreoBcp)
                    If dsActividadesEliminar.TblAccionMejoramientoBcp.Count > 0 Then
                    End If
                End If

                dbMonitoreo.CommitTran()
            Catch ex As Exception
                dbMonitoreo.RollbackTran()
                Throw ex
            Finally
                dbMonitoreo.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Returns the activities that need an improvement plan, with each row's terminado set True
        ''' when its idPlanMejoramientoBcp has at least one improvement action, and False when it
        ''' has none. Example: action counts 2 and 0 give True and False. The flags are set only on
        ''' the in-memory rows and are not saved.
        ''' </summary>
        Public Function ConsultarActividadesQueRequierenPlanMejoramiento(idEmpresa As Integer, _
                                                       idMonitoreoBcp As Integer) As DsActividadMonitoreo

            Dim daoPlanMejoramiento As IDaoPlanMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoBcp)
            Dim daoAccionMejoramiento As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
            Dim accionesMejoramientoPorActividad As DsAccionMejoramientoBcp
            Dim dsActividadesCriticas As DsActividadMonitoreo = daoPlanMejoramiento.ConsultarActividadesQueRequierenPlanMejoramiento(idEmpresa:=idEmpresa, _
                                                                                                     idMonitoreoBcp:=idMonitoreoBcp)

            ' An empty result skips the loop and is returned as it came from the DAO.
            If dsActividadesCriticas.TblActividadMonitoreo.Count > 0 Then
                For Each actividadesRow As DsActividadMonitoreo.TblActividadMonitoreoRow In dsActividadesCriticas.TblActividadMonitoreo

                    accionesMejoramientoPorActividad = daoAccionMejoramiento.ConsultarAccionesDeMejoramientoPorActividad(actividadesRow.idPlanMejoramientoBcp)
                    If accionesMejoramientoPorActividad.TblAccionMejoramientoBcp.Count > 0 Then
                        actividadesRow.terminado = True

                    Else
                        actividadesRow.terminado = False
                    End If
                Next

            End If

            Return dsActividadesCriticas

        End Function


        ''' <summary>
        ''' Sets the same flags as ConsultarActividadesQueRequierenPlanMejoramiento, then updates
        ''' "DefAccionesCorrectivas". The step becomes Terminado only when every activity has at
        ''' least one action; otherwise it becomes Iniciado. With no activities, paso keeps its
        ''' starting value True, so the step becomes Terminado. Example: three activities with 1, 0
        ''' and 4 actions give Iniciado.
        ''' </summary>
        Public Sub ActulizarEstadoPasoDefinicionPlanMejoramiento(idEmpresa As Integer, idMonitoreoBcp As Integer)

            Dim daoPlanMejoramiento As IDaoPlanMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoBcp)
            Dim daoAccionMejoramiento As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
            Dim accionesMejoramientoPorActividad As DsAccionMejoramientoBcp
            Dim dbMonitoreo As IDataBase
            Dim paso As Boolean = True
            Dim dsActividadesCriticas As DsActividadMonitoreo = daoPlanMejoramiento.ConsultarActividadesQueRequierenPlanMejoramiento(idEmpresa:=idEmpresa, _
                                                                                                     idMonitoreoBcp:=idMonitoreoBcp)

            If dsActividadesCriticas.TblActividadMonitoreo.Count > 0 Then
                For Each actividadesRow As DsActividadMonitoreo.TblActividadMonitoreoRow In dsActividadesCriticas.TblActividadMonitoreo

                    accionesMejoramientoPorActividad = daoAccionMejoramiento.ConsultarAccionesDeMejoramientoPorActividad(actividadesRow.idPlanMejoramientoBcp)
                    If accionesMejoramientoPorActividad.TblAccionMejoramientoBcp.Count > 0 Then
                        actividadesRow.terminado = True

                    Else
                        actividadesRow.terminado = False
                    End If
                Next
            Else
                paso = True
            End If

            ' Stops at the first unflagged row, because one activity without actions is enough to
            ' keep the step Iniciado.
            For Each actividad As DsActividadMonitoreo.TblActividadMonitoreoRow In dsActividadesCriticas.TblActividadMonitoreo
                If Not actividad.terminado Then
                    paso = False
                    Exit For
                End If

            Next

            ' The database object is taken only after the reads above, so those queries run
            ' outside this transaction. Only the state change is covered by it.
            dbMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                dbMonitoreo.BeginTran()
                If Not paso Then
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "DefAccionesCorrectivas", EstadoPosible.Iniciado, dbMonitoreo)
                Else

                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "DefAccionesCorrectivas", EstadoPosible.Terminado, dbMonitoreo)
                End If

                dbMonitoreo.CommitTran()
            Catch ex As Exception
                dbMonitoreo.RollbackTran()
                Throw ex

            Finally
                dbMonitoreo.Close()
            End Try

        End Sub

        ''' <summary>
        ''' An activity is flagged terminado when every one of its actions has fechaCompromiso set.
        ''' Example: 3 actions with 2 dates give cont 2, which is not 3, so False. An activity with
        ''' no actions gives 0 = 0 and is flagged True.
        ''' </summary>
        Public Function ConsultarActividadesParaPlanearSeguimiento(idEmpresa As Integer, _
                                                                   idMonitoreoBcp As Integer, _
                                                                   actualizarEstado As Boolean) As DsActividadMonitoreo

            Dim daoPlanMejoramiento As IDaoPlanMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoBcp)
            Dim daoAccionMejoramiento As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
            Dim accionesMejoramientoPorActividad As DsAccionMejoramientoBcp
            Dim cont As Integer
            Dim dsActividadesCriticas As DsActividadMonitoreo = daoPlanMejoramiento.ConsultarActividadesQueRequierenPlanMejoramiento(idEmpresa:=idEmpresa, _
                                                                                                     idMonitoreoBcp:=idMonitoreoBcp)

            If dsActividadesCriticas.TblActividadMonitoreo.Count > 0 Then
                For Each actividadesRow As DsActividadMonitoreo.TblActividadMonitoreoRow In dsActividadesCriticas.TblActividadMonitoreo

                    accionesMejoramientoPorActividad = daoAccionMejoramiento.ConsultarAccionesDeMejoramientoPorActividad(actividadesRow.idPlanMejoramientoBcp)
                    ' cont is reset for each activity, so counts from the previous activity don't
                    ' carry over.
                    cont = 0
                    For Each accionesRow As DsAccionMejoramientoBcp.TblAccionMejoramientoBcpRow In accionesMejoramientoPorActividad.TblAccionMejoramientoBcp
                        If Not accionesRow.IsfechaCompromisoNull Then
                            cont = cont + 1
                        End If

                    Next
                    If cont = accionesMejoramientoPorActividad.TblAccionMejoramientoBcp.Count Then
                        actividadesRow.terminado = True
                    Else
                        actividadesRow.terminado = False
                    End If

                Next

            End If

            ' When actualizarEstado is False, the flagged dataset is returned with no writes and
            ' no transaction.
            If actualizarEstado Then

                Dim dbMonitoreo As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                Try
                    dbMonitoreo.BeginTran()
                    Dim estadoMonitoreo As Integer
                    Dim paso As Boolean = True
                    For Each actividad As DsActividadMonitoreo.TblActividadMonitoreoRow In dsActividadesCriticas.TblActividadMonitoreo
                        If Not actividad.terminado Then
                            paso = False
                            Exit For
                        End If

                    Next
                    ' If any activity is unflagged, "PlanearSegBcp" becomes Iniciado and the
                    ' current monitoring gets state 1. If all activities are flagged, or there are
                    ' none, the step becomes Terminado and the monitoring gets state 2. Both
                    ' writes receive dbMonitoreo inside the same transaction.
                    If Not paso Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "PlanearSegBcp", EstadoPosible.Iniciado, dbMonitoreo)
                        estadoMonitoreo = 1
                        ActualizarEstadoMonitoreoBcpATerminado(idEmpresa, estadoMonitoreo, dbMonitoreo)

                    Else

                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "PlanearSegBcp", EstadoPosible.Terminado, dbMonitoreo)
                        estadoMonitoreo = 2
                        ActualizarEstadoMonitoreoBcpATerminado(idEmpresa, estadoMonitoreo, dbMonitoreo)

                    End If

                    dbMonitoreo.CommitTran()
                Catch ex As Exception
                    dbMonitoreo.RollbackTran()
                    Throw ex

                Finally
                    dbMonitoreo.Close()
                End Try
            End If

            Return dsActividadesCriticas

        End Function

        ''' <summary>
        ''' Finds the current monitoring and sets its state to estadoMonitoreo. The current
        ''' monitoring is the last row whose anterior is False and not null. Example: rows (10,
        ''' True), (11, False) give 11. If no row qualifies, idMonitoreo stays 0 and is passed on as
        ''' it is. The lookup uses the caller's db; the update call receives only the id and the
        ''' state.
        ''' </summary>
        Public Sub ActualizarEstadoMonitoreoBcpATerminado(idEmpresa As Integer, estadoMonitoreo As Integer, db As IDataBase)
            Dim daoPlanMejoramiento As IDaoPlanMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoBcp)
            Dim daoMonitoreo As IDaoMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoBcp)
            Dim idMonitoreo As Integer

            Dim dsMoniotoreos As DsMonitoreoBcp = daoMonitoreo.ConsultarMonitoreosExistentesPorEmpresa(idEmpresa, db)
            For Each monitoreoBcpRow As DsMonitoreoBcp.TblMonitoreoBcpRow In dsMoniotoreos.TblMonitoreoBcp
                If Not monitoreoBcpRow.IsanteriorNull AndAlso monitoreoBcpRow.anterior = False Then
                    idMonitoreo = monitoreoBcpRow.idMonitoreoBcp
                End If
            Next

            daoMonitoreo.ActualizarEstadoMonitoreoBcpPorIdMonitoreo(idMonitoreo, estadoMonitoreo)

        End Sub

        ''' <summary>
        ''' An activity is flagged terminado when all of its actions are counted. An action is
        ''' counted only when the valorRecomendacion of its state is not 3 and the activity's
        ''' idEfectividad is not 0. Because idEfectividad belongs to the activity, a value of 0
        ''' leaves every action uncounted, so any activity that has actions is flagged False.
        ''' Example: 4 actions, idEfectividad 5, and one action with valorRecomendacion 3 give 3,
        ''' which is not 4, so False. An activity with no actions is flagged True.
        ''' </summary>
        Public Function ConsultarActividadesParaEjecucionSeguimiento(idEmpresa As Integer, _
                                                           idMonitoreoBcp As Integer, _
                                                           actualizarEstado As Boolean) As DsActividadMonitoreo

            Dim daoPlanMejoramiento As IDaoPlanMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoBcp)
            Dim daoAccionMejoramiento As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
            Dim daoEstadoRecomendacion As Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoEstadoRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstadoRecomendacion)

            Dim accionesMejoramientoPorActividad As DsAccionMejoramientoBcp
            Dim cont As Integer

            Dim dsActividadesCriticas As DsActividadMonitoreo = daoPlanMejoramiento.ConsultarActividadesQueRequierenPlanMejoramiento(idEmpresa:=idEmpresa, _
                                                                                                     idMonitoreoBcp:=idMonitoreoBcp)

            If dsActividadesCriticas.TblActividadMonitoreo.Count > 0 Then
                For Each actividadesRow As DsActividadMonitoreo.TblActividadMonitoreoRow In dsActividadesCriticas.TblActividadMonitoreo

                    accionesMejoramientoPorActividad = daoAccionMejoramiento.ConsultarAccionesDeMejoramientoPorActividad(actividadesRow.idPlanMejoramientoBcp)
                    cont = 0
                    For Each accionesRow As DsAccionMejoramientoBcp.TblAccionMejoramientoBcpRow In accionesMejoramientoPorActividad.TblAccionMejoramientoBcp
                        ' Makes one state lookup per action and reads only the first row of the
                        ' result.
                        Dim dsEstadoRecomendacion As Com.Alvozo.LogicaNegocio.DsEstadoRecomendacion = daoEstadoRecomendacion.ConsultarEstadoRecomedacionPorIdEstadoAccion(accionesRow.idEstadoAccion)
                        If Not dsEstadoRecomendacion.TblEstadoRecomendacion(0).valorRecomendacion = 3 And Not actividadesRow.idEfectividad = 0 Then
                            cont = cont + 1
                        End If

                    Next

                    If cont = accionesMejoramientoPorActividad.TblAccionMejoramientoBcp.Count Then
                        actividadesRow.terminado = True
                    Else
                        actividadesRow.terminado = False
                    End If

                Next
            End If

            ' When actualizarEstado is False, the dataset is returned with its flags and nothing
            ' is written.
            If actualizarEstado Then
                Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                Try
                    db.BeginTran()
                    Dim paso As Boolean = True
                    For Each actividad As DsActividadMonitoreo.TblActividadMonitoreoRow In dsActividadesCriticas.TblActividadMonitoreo
                        If Not actividad.terminado Then
                            paso = False
                            Exit For
                        End If

                    Next
                    ' "EjecutarSegBcp" becomes Terminado only when every activity is flagged.
                    ' Unlike the planning step, no monitoring state is written here.
                    If Not paso Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "EjecutarSegBcp", EstadoPosible.Iniciado, db)
                    Else
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "EjecutarSegBcp", EstadoPosible.Terminado, db)
                    End If

                    db.CommitTran()
                Catch ex As Exception
                    db.RollbackTran()
                    Throw ex

                Finally
                    db.Close()
                End Try
            End If

            Return dsActividadesCriticas

        End Function


        ''' <summary>
        ''' Saves the row of every activity through the plan DAO, all in one transaction, so a
        ''' failure on any row rolls back all rows. An empty dataset just opens and commits a
        ''' transaction with no row saves.
        ''' </summary>
        Public Sub GuardarEfectividadAccionesPorActividad(efectividadAcciones As DsActividadMonitoreo)
            Dim daoPlanMejoramiento As IDaoPlanMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoBcp)
            Dim dbMonitoreo As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                dbMonitoreo.BeginTran()
                For Each actividad As DsActividadMonitoreo.TblActividadMonitoreoRow In efectividadAcciones.TblActividadMonitoreo
                    daoPlanMejoramiento.GuardarEfectividadAccionesPorActividad(actividad, dbMonitoreo)
                Next

                dbMonitoreo.CommitTran()
            Catch ex As Exception
                dbMonitoreo.RollbackTran()
                Throw ex

            Finally
                dbMonitoreo.Close()
            End Try

        End Sub

    End Class
End Namespace
