' Manages risk-management improvement plans: the general plan per study, the set of threats
' included in it with their treatment actions, and per-threat completion flags that move the
' study's state-machine instance for the "MetodologiaSistemaGestionDeRiesgos" process through
' ProcesadorMaquinaDeEstados. Methods obtain DAOs and an IDataBase handle mainly from
' LocalizadorAccesoDatos; the multi-step writes begin a transaction on that handle, commit it,
' roll back and rethrow on an exception, and close the handle in Finally. The consultation methods
' copy DAO rows into a new DsEstudioAmenaza, set a "terminado" flag per threat from its treatment
' actions, and, when actualizarEstado is True, turn those flags into state updates. The only field
' is the shared singleton, so every piece of working state is local to a call or held in the
' database.
Imports Com.Alvozo.Comunes

Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Imports Com.Alvozo.LogicaNegocio

Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos

Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao
Namespace GestorSGR
    ''' <summary>
    ''' Singleton entry point; callers reach it through getInstance because the constructor is
    ''' private.
    ''' </summary>
    Public Class GestorPlanManejoRiesgo
        ''' <summary>
        ''' Shared by every caller in the process; stays Nothing until getInstance is first called.
        ''' </summary>
        Private Shared instance As GestorPlanManejoRiesgo = Nothing
        ''' <summary>
        ''' Private so that getInstance is the only way to obtain an instance.
        ''' </summary>
        Private Sub New()

        End Sub

        ''' <summary>
        ''' The first call creates the instance and stores it in the shared field; every later call
        ''' returns that same object.
        ''' </summary>
        Public Shared Function getInstance() As GestorPlanManejoRiesgo
            If IsNothing(instance) Then
                instance = New GestorPlanManejoRiesgo
            End If
            Return instance
        End Function


        ''' <summary>
        ''' Passes the study id and plan type straight to the study DAO and returns its dataset; an
        ''' empty TblPlanMejoramientoGeneral in the result means the DAO found no matching general
        ''' plan.
        ''' </summary>
        Public Function ConsultarExistenciaPlanMejoramientoGeneral(ByVal idEstudio As Integer, ByVal tipoPlan As Integer) As DsPlanMejoramientoGeneral
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Dim dsPlanGeneral As DsPlanMejoramientoGeneral = daoEstudio.ConsultarPlanMejoramientoGeneralPoridEstudio(idEstudio, tipoPlan)
            Return dsPlanGeneral
        End Function
        ''' <summary>
        ''' Inserts the general plan only when the plan DAO reports no existing plan for the same
        ''' study and plan type, and returns the DAO's insert result. Declared without a return
        ''' type, so it returns Object holding the Integer; the result stays 0 when the insert is
        ''' skipped because a plan already exists.
        ''' </summary>
        Public Function GuardarPlanMejoramientoGeneral(ByVal planMejoramientoGeneral As DsPlanMejoramientoGeneral)
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Dim dsPlanGeneralExistente As DsPlanMejoramientoGeneral
            Dim daoPlanManeoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Left at its default of 0 unless the insert runs, so 0 doubles as the "already
            ' existed" result.
            Dim resultado As Integer
            Try
                ' The insert receives db and therefore joins this transaction; the existence query
                ' before it is called without db.
                db.BeginTran()
                ' Only row 0 of the input supplies idEstudio and tipoPlan, so the input must carry
                ' at least one row; an empty table throws here, which rolls back and rethrows.
                dsPlanGeneralExistente = daoPlanManeoRiesgo.ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo(planMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idEstudio, planMejoramientoGeneral.TblPlanMejoramientoGeneral(0).tipoPlan)
                ' Duplicate guard: a second call with the same study and plan type finds the
                ' earlier row and inserts nothing.
                If dsPlanGeneralExistente.TblPlanMejoramientoGeneral.Count = 0 Then
                    resultado = daoEstudio.GuardarPlanMejoramientoGeneral(planMejoramientoGeneral, db)
                End If
                db.CommitTran()
            Catch ex As Exception
                ' Undoes anything the DAO wrote before the failure, then the same exception
                ' propagates to the caller.
                db.RollbackTran()
                Throw ex
            Finally
                ' Runs on success and on failure, so the handle is closed after either commit or
                ' rollback.
                db.Close()
            End Try
            Return resultado
        End Function


        ''' <summary>
        ''' Pure pass-through to the plan DAO, filtered by general plan id and study id.
        ''' </summary>
        Public Function ConsultarExistenciaPlanMejoramientoAmenaza(ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudio As Integer) As DsPlanMejoramientoAmenaza
            Dim daoPlanManeoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Dim dsPlanAmenaza As DsPlanMejoramientoAmenaza = daoPlanManeoRiesgo.ConsultarPlanMejoramientoAmenazaPorIdPlanMejoramientoGeneral(idPlanMejoramientoGeneral, idEstudio)
            Return dsPlanAmenaza
        End Function
        ''' <summary>
        ''' Synchronises stored plan-threat rows with the pertenece flag of each input row: a row
        ''' flagged True with no stored match is inserted, a row flagged False with exactly one
        ''' stored match is deleted together with its treatment actions. A True row that already
        ''' exists, a False row with no match, or a False row with more than one match are left as
        ''' they are. All rows share one transaction, so a failure on any row rolls back the changes
        ''' made for earlier rows too.
        ''' </summary>
        Public Sub GuardarPlanMejoramientoAmenaza(ByVal planMejoramientoAmenaza As DsPlanMejoramientoAmenaza)

            Dim daoPlanManeoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            ' The treatment-action DAO is created directly here instead of through the locator; it
            ' is used only for the delete that takes the transaction's db.
            Dim daoAccion As New DaoAccionTratamiento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim resultadoConsulta As DsPlanMejoramientoAmenaza
            Dim tieneAccionTratamiento As Boolean
            Try
                db.BeginTran()
                Dim idPlanMejoraminetoAmenaza As Integer
                Dim idPlanMejoramientoGeneral As Integer
                Dim idAmenazaGeneral As Integer
                ' Iteration order follows the input table; each row is looked up and handled
                ' independently of the others.
                For Each rowPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow In planMejoramientoAmenaza.TblPlanMejoramientoAmenaza
                    idPlanMejoramientoGeneral = rowPlanMejoramientoAmenaza.idPlanMejoramientoGeneral
                    idAmenazaGeneral = rowPlanMejoramientoAmenaza.idEstudioAmenaza
                    ' A null scenario is looked up as 0, so a threat without a scenario matches
                    ' stored rows whose scenario is 0. Example: idPlanMejoramientoGeneral 7,
                    ' idEstudioAmenaza 15, scenario Null queries (7, 15, 0).
                    resultadoConsulta = daoPlanManeoRiesgo.ConsultarExistenciaDeAmenazaEnPlanMejoramientoAmenaza(idPlanMejoramientoGeneral, idAmenazaGeneral, If(rowPlanMejoramientoAmenaza.IsidEstudioEscenarioNull, 0, rowPlanMejoramientoAmenaza.idEstudioEscenario), db)
                    ' Example: pertenece True and the lookup returns 0 rows, so the row is
                    ' inserted; pertenece True with 1 row returned does nothing, which keeps
                    ' repeated saves from creating duplicates.
                    If rowPlanMejoramientoAmenaza.pertenece = True Then
                        If resultadoConsulta.TblPlanMejoramientoAmenaza.Count = 0 Then
                            daoPlanManeoRiesgo.GuardarPlanMejoramientoAmenaza(rowPlanMejoramientoAmenaza, db)
                        End If
                    ElseIf rowPlanMejoramientoAmenaza.pertenece = False AndAlso resultadoConsulta.TblPlanMejoramientoAmenaza.Count = 1 Then
                        ' The stored id comes from the lookup result, not from the input row, and
                        ' is what the action check and action delete use.
                        idPlanMejoraminetoAmenaza = resultadoConsulta.TblPlanMejoramientoAmenaza(0).idPlanMejoramientoAmenaza
                        ' Treatment actions are deleted before the plan row they belong to, in the
                        ' same transaction.
                        tieneAccionTratamiento = ConsultarExistenciaAccionesTratamiento(idPlanMejoraminetoAmenaza)
                        ' ConsultarExistenciaAccionesTratamiento obtains its own IDataBase from
                        ' the locator rather than receiving db, so this check is not passed the
                        ' open transaction.
                        If tieneAccionTratamiento Then
                            daoAccion.EliminarAccionTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoraminetoAmenaza, db)
                        End If
                        ' The plan-threat row itself is removed through the input row after its
                        ' actions, inside the same transaction as the rest of the loop.
                        daoPlanManeoRiesgo.EliminarPlanMejoramientoAmenaza(rowPlanMejoramientoAmenaza, db)
                    End If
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
        ''' Reports whether any treatment action exists for the given plan-threat id. Declared
        ''' without a return type, so the Boolean is returned as Object; callers in this class
        ''' assign it to a Boolean.
        ''' </summary>
        Public Function ConsultarExistenciaAccionesTratamiento(ByVal idPlanMejoramientoAmenaza As Integer)
            Dim dsAccionesExistentes As DsAccionTratamiento = Nothing
            Dim daoAccion As IDaoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Uses the handle obtained just above, not any caller's transaction handle.
            dsAccionesExistentes = daoAccion.ConsultarExistenciaDeAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza, db)
            Dim tieneAccionTratamiento As Boolean
            ' Any positive count gives True; an empty table gives False.
            If (dsAccionesExistentes.TblAccionTratamiento.Count > 0) Then
                tieneAccionTratamiento = True
            Else
                tieneAccionTratamiento = False
            End If
            Return tieneAccionTratamiento
        End Function

        ''' <summary>
        ''' Returns a fresh copy of the threats that the plan DAO says require a management plan,
        ''' each with terminado set True only when it has at least one treatment action and a
        ''' nonzero idManejabilidad. When actualizarEstado is True and at least one threat was
        ''' returned, it also sets the "DefinicionDelPlan" step (and possibly
        ''' "IngresarAccionDeTratamiento") of the study's state instance.
        ''' </summary>
        Public Function ConsultarAmenazasQueRequierenPlanManejoRiesgo(ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
            Dim daoPlanManejoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Dim daoAccion As IDaoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Starts empty, so row indexes in it line up with numRowAmenaza as rows are appended.
            Dim DsAmenazas As New DsEstudioAmenaza
            ' Index of the row just appended to DsAmenazas; it must be incremented exactly once
            ' per source row or later assignments would overwrite the wrong row.
            Dim numRowAmenaza As Integer = 0
            Dim dsAmenazasConsutlado As DsEstudioAmenaza
            dsAmenazasConsutlado = daoPlanManejoRiesgo.ConsultarAmenazasQueRequierenPlanManejoRiesgo(idPlanMejoramientoGeneral)
            If dsAmenazasConsutlado.TblEstudioAmenaza.Count > 0 Then
                For Each row As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenazasConsutlado.TblEstudioAmenaza
                    ' A blank row is appended and then filled by index; only the columns listed
                    ' below are copied, and the other columns keep the new row's defaults.
                    DsAmenazas.TblEstudioAmenaza.AddTblEstudioAmenazaRow(DsAmenazas.TblEstudioAmenaza.NewTblEstudioAmenazaRow())
                    DsAmenazas.TblEstudioAmenaza(numRowAmenaza).idAmenaza = row.idAmenaza
                    DsAmenazas.TblEstudioAmenaza(numRowAmenaza).idEstudioAmenaza = row.idEstudioAmenaza
                    DsAmenazas.TblEstudioAmenaza(numRowAmenaza).descripcionAmenaza = row.descripcionAmenaza
                    DsAmenazas.TblEstudioAmenaza(numRowAmenaza).idProteccionEmpresa = row.idProteccionEmpresa
                    DsAmenazas.TblEstudioAmenaza(numRowAmenaza).proteccionExistente = row.proteccionExistente
                    DsAmenazas.TblEstudioAmenaza(numRowAmenaza).colorNivel = row.colorNivel
                    DsAmenazas.TblEstudioAmenaza(numRowAmenaza).idManejabilidad = row.idManejabilidad
                    DsAmenazas.TblEstudioAmenaza(numRowAmenaza).idPlanMejoramientoAmenaza = row.idPlanMejoramientoAmenaza
                    DsAmenazas.TblEstudioAmenaza(numRowAmenaza).descripcionEscenario = row.descripcionEscenario
                    DsAmenazas.TblEstudioAmenaza(numRowAmenaza).idEstudioEscenario = row.idEstudioEscenario
                    Dim idPlanMejoramientoAmenaza As Integer = row.idPlanMejoramientoAmenaza
                    ' Actions are fetched per threat, so a result of N threats costs N extra DAO
                    ' calls.
                    Dim dsAcciones As DsAccionTratamiento = daoAccion.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
                    ' And evaluates both sides. Example: 2 actions and idManejabilidad 3 gives
                    ' True; 0 actions gives False; 2 actions with idManejabilidad 0 gives False.
                    If dsAcciones.TblAccionTratamiento.Count > 0 And row.idManejabilidad <> 0 Then
                        DsAmenazas.TblEstudioAmenaza(numRowAmenaza).terminado = True
                    Else
                        DsAmenazas.TblEstudioAmenaza(numRowAmenaza).terminado = False
                    End If
                    numRowAmenaza = numRowAmenaza + 1
                Next
            End If
            If dsAmenazasConsutlado.TblEstudioAmenaza.Count = 0 Then
                actualizarEstado = False
            End If
            If actualizarEstado Then
                Dim terminado As Boolean
                ' The study id is taken from row 0 of the DAO result, so all returned threats are
                ' assumed to belong to that study.
                Dim idEstudio As Integer = dsAmenazasConsutlado.TblEstudioAmenaza(0).idEstudio
                ' Stops at the first unfinished threat. Example: flags True, False, True leave
                ' terminado False after the second row; all True leaves it True.
                For Each row As DsEstudioAmenaza.TblEstudioAmenazaRow In DsAmenazas.TblEstudioAmenaza
                    If row.terminado = False Then
                        terminado = False
                        Exit For
                    Else
                        terminado = True
                    End If
                Next
                Try
                    ' Any unfinished threat puts "DefinicionDelPlan" back to running.
                    If Not terminado Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DefinicionDelPlan", Core.MaquinaDeEstados.EstadoPosible.EstadoEnEjecucion, db)
                    Else
                        Dim daoProc As New DaoProceso
                        ' Menu ids are compared as ordered numbers below, so this id acts as the
                        ' position of the "IngresarAccionDeTratamiento" step.
                        Dim idMenuIngresoAccion As Integer = daoProc.ObtenerMenu("IngresarAccionDeTratamiento")

                        Dim lastEstadoTerminado As Integer = daoProc.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, idMenuIngresoAccion)
                        ' Only advances when no step beyond this menu is already finished.
                        ' Example: menu id 12 with last finished 10 or 12 marks both steps
                        ' finished; last finished 15 leaves the states untouched.
                        If lastEstadoTerminado <= idMenuIngresoAccion Then
                            ' "DefinicionDelPlan" is marked finished before
                            ' "IngresarAccionDeTratamiento", both through the same db handle.
                            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DefinicionDelPlan", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, db)
                            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "IngresarAccionDeTratamiento", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, db)
                        End If
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    ' The handle is closed here only on the actualizarEstado path; when the update
                    ' is skipped, db is never used.
                    db.Close()

                End Try

            End If
            Return DsAmenazas
        End Function
        ''' <summary>
        ''' Pass-through to the plan DAO for one plan-threat id.
        ''' </summary>
        Public Function ConsultarAmenazaEnEjecutarSeguimiento(ByVal idPlanMejoramientoAmenaza As Integer) As DsPlanMejoramientoAmenaza
            Dim daoPlanManeoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Return daoPlanManeoRiesgo.ConsultarAmenazaEnEjecutarSeguimiento(idPlanMejoramientoAmenaza)
        End Function
        ''' <summary>
        ''' Pass-through; no transaction is begun in this method, so whatever atomicity the save has
        ''' comes from the DAO.
        ''' </summary>
        Public Sub GuardarEfectividadYEstadoRiesgo(ByVal planMejoramientoAmenaza As DsPlanMejoramientoAmenaza)
            Dim daoPlanManejoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            daoPlanManejoRiesgo.GuardarEfectividadYEstadoRiesgo(planMejoramientoAmenaza)
        End Sub
        ''' <summary>
        ''' Pass-through returning the stored data of one plan-threat row.
        ''' </summary>
        Public Function ConsultarDatosPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer) As DsPlanMejoramientoAmenaza
            Dim daoPlanManejoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Dim dsPlanAmenaza As DsPlanMejoramientoAmenaza = daoPlanManejoRiesgo.ConsultarDatosPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
            Return dsPlanAmenaza
        End Function
        ''' <summary>
        ''' Pass-through returning the study's threats for editing the plan-threat membership of the
        ''' given general plan.
        ''' </summary>
        Public Function ConsultarAmenazasParaActualizarPlanMejoramientoAmenaza(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza
            Dim daoPlanManejoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Dim dsAmenazasEstudio As DsEstudioAmenaza = daoPlanManejoRiesgo.ConsultarAmenazasParaActualizarPlanMejoramientoAmenaza(idEstudio, idPlanMejoramientoGeneral)
            Return dsAmenazasEstudio
        End Function

        ''' <summary>
        ''' Same copy-and-flag pattern as ConsultarAmenazasQueRequierenPlanManejoRiesgo, but a
        ''' threat counts as finished when every one of its treatment actions has a fechaCompromiso.
        ''' When actualizarEstado is True it sets "PlaneacionSeguimiento" running if any threat is
        ''' unfinished, or marks "PlaneacionSeguimiento", "Encargados" and "Alertas" finished when
        ''' all are, inside one transaction.
        ''' </summary>
        Public Function ConsultarAmenazasQueRequierenPlanManejoRiesgoPlanearSeguimiento(ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
            Dim daoPlanManejoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Dim daoAccion As IDaoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim dsAmenazasConsutlado As DsEstudioAmenaza
            Dim dsAmenazasDestinoConsultado As New DsEstudioAmenaza
            Dim numRowAmenaza As Integer = 0
            Dim cont As Integer
            Dim terminadoAmenaza As Boolean
            dsAmenazasConsutlado = daoPlanManejoRiesgo.ConsultarAmenazasQueRequierenPlanManejoRiesgo(idPlanMejoramientoGeneral)
            For Each row As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenazasConsutlado.TblEstudioAmenaza
                ' Appends a blank row and fills it by numRowAmenaza, which starts at 0 on an empty
                ' dataset and advances once per source row.
                dsAmenazasDestinoConsultado.TblEstudioAmenaza.AddTblEstudioAmenazaRow(dsAmenazasDestinoConsultado.TblEstudioAmenaza.NewTblEstudioAmenazaRow())
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).idAmenaza = row.idAmenaza
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).idEstudioAmenaza = row.idEstudioAmenaza
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).descripcionAmenaza = row.descripcionAmenaza
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).idProteccionEmpresa = row.idProteccionEmpresa
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).proteccionExistente = row.proteccionExistente
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).colorNivel = row.colorNivel
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).idManejabilidad = row.idManejabilidad
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).idPlanMejoramientoAmenaza = row.idPlanMejoramientoAmenaza
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).descripcionEscenario = row.descripcionEscenario

                Dim idPlanMejoramientoAmenaza As Integer = row.idPlanMejoramientoAmenaza
                Dim dsAcciones As DsAccionTratamiento = daoAccion.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
                ' Reset per threat so counts from the previous threat are not carried over.
                cont = 0
                ' Counts actions whose commitment date is set. Example: 3 actions, 2 with
                ' fechaCompromiso gives cont 2, which differs from 3, so terminado is False.
                For Each rowAccionesAmenaza As DsAccionTratamiento.TblAccionTratamientoRow In dsAcciones.TblAccionTratamiento
                    If Not rowAccionesAmenaza.IsfechaCompromisoNull Then
                        cont += 1
                    Else
                        cont = cont
                    End If
                Next
                ' A threat with no actions has cont 0 and Count 0, so it counts as finished.
                If cont = dsAcciones.TblAccionTratamiento.Count Then
                    dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).terminado = True
                Else
                    dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).terminado = False
                End If

                numRowAmenaza = numRowAmenaza + 1
            Next

            terminadoAmenaza = True
            ' Row 0 supplies the study id; with no threats it is looked up from the plan itself,
            ' and the empty set counts as complete.
            Dim idEstudio As Integer = If(dsAmenazasConsutlado.TblEstudioAmenaza.Count > 0, dsAmenazasConsutlado.TblEstudioAmenaza(0).idEstudio, daoAccion.ConsultarIdEstudioPorIdPlanMejoramientoGeneral(idPlanMejoramientoGeneral, db))
            ' Stops at the first unfinished row; if none is found terminadoAmenaza keeps its
            ' initial True.
            For Each row As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenazasDestinoConsultado.TblEstudioAmenaza
                If row.terminado = False Then
                    terminadoAmenaza = False
                    Exit For
                End If
            Next
            If actualizarEstado Then
                Try
                    ' The study-id lookup above used db before this BeginTran, so only the state
                    ' updates below belong to the transaction.
                    db.BeginTran()
                    If terminadoAmenaza = False Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "PlaneacionSeguimiento", Core.MaquinaDeEstados.EstadoPosible.EstadoEnEjecucion, db)
                    Else
                        Dim daoProc As New DaoProceso
                        Dim idMenuIncio As Integer
                        ' idMenuIngresoAccion holds the menu id of "Alertas" and idMenuAlerta
                        ' holds that of "Encargados"; the branches below rely on these assignments
                        ' as written.
                        Dim idMenuIngresoAccion As Integer = daoProc.ObtenerMenu("Alertas")
                        Dim idMenuAlerta As Integer = daoProc.ObtenerMenu("Encargados")
                        idMenuIncio = daoProc.ObtenerMenu("PlaneacionSeguimiento")
                        Dim lastEstadoTerminado As Integer
                        ' The chain picks the largest of the three menu ids as the reference for
                        ' UltimoEstadoTerminado. Example: "Alertas" 30, "Encargados" 25,
                        ' "PlaneacionSeguimiento" 20 uses 30; with 18, 25, 20 the second branch
                        ' uses 25.
                        If idMenuIngresoAccion > idMenuAlerta And idMenuIngresoAccion > idMenuIncio Then
                            lastEstadoTerminado = daoProc.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, idMenuIngresoAccion)
                        ElseIf idMenuAlerta > idMenuIncio Then
                            lastEstadoTerminado = daoProc.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, idMenuAlerta)
                        Else
                            lastEstadoTerminado = daoProc.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, idMenuIncio)

                        End If
                        ' The three steps are marked finished unless the last finished state
                        ' exceeds all three menu ids. Example: menu ids 20, 25, 30 with last
                        ' finished 28 updates; with last finished 31 nothing changes.
                        If Not (lastEstadoTerminado > idMenuIncio And lastEstadoTerminado > idMenuIngresoAccion And lastEstadoTerminado > idMenuAlerta) Then
                            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "PlaneacionSeguimiento", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, db)
                            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "Encargados", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, db)
                            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "Alertas", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, db)
                        End If
                    End If
                    ' All three finished-marks commit together; a failure in any of them rolls
                    ' back the others.
                    db.CommitTran()
                Catch ex As Exception
                    db.RollbackTran()
                    Throw ex
                Finally
                    db.Close()
                End Try
            End If
            Return dsAmenazasDestinoConsultado
        End Function

        ''' <summary>
        ''' Stage-seven variant with monitoring: threats come from
        ''' ConsultarAmenazasQueRequierenPlanMejoramientoEtapaSiete, and terminado follows the
        ''' fechaCompromiso rule. When actualizarEstado is True and every threat is finished, it
        ''' marks "PlanearSeguimiento7" and "IngresarEncargados" finished, closes the current
        ''' monitoring through ActualizarEstadoMonitoreoATerminado and flags the study as finished;
        ''' otherwise "PlanearSeguimiento7" is set running.
        ''' </summary>
        Public Function ConsultarAmenazasQueRequierenPlanMejoramientoPlanearSeguimiento(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
            Dim daoPlanManejoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Dim daoAccion As IDaoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim dsAmenazasConsutlado As DsEstudioAmenaza
            Dim dsAmenazasDestinoConsultado As New DsEstudioAmenaza
            Dim numRowAmenaza As Integer = 0
            Dim cont As Integer
            Dim terminadoAmenaza As Boolean
            dsAmenazasConsutlado = daoPlanManejoRiesgo.ConsultarAmenazasQueRequierenPlanMejoramientoEtapaSiete(idEmpresa, idEstudio, idMonitoreo, idPlanMejoramientoGeneral)
            For Each row As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenazasConsutlado.TblEstudioAmenaza
                dsAmenazasDestinoConsultado.TblEstudioAmenaza.AddTblEstudioAmenazaRow(dsAmenazasDestinoConsultado.TblEstudioAmenaza.NewTblEstudioAmenazaRow())
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).idAmenaza = row.idAmenaza
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).idEstudioAmenaza = row.idEstudioAmenaza
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).descripcionAmenaza = row.descripcionAmenaza
                ' This variant copies idProteccionEmpresaMonitoreo rather than
                ' idProteccionEmpresa.
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).idProteccionEmpresaMonitoreo = row.idProteccionEmpresaMonitoreo
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).proteccionExistente = row.proteccionExistente
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).colorNivel = row.colorNivel
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).idManejabilidad = row.idManejabilidad
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).idPlanMejoramientoAmenaza = row.idPlanMejoramientoAmenaza
                ' The scenario text is prefixed with its id. Example: idEscenario 4 and
                ' description "Flood" give "4 - Flood".
                dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).descripcionEscenario = row.idEscenario & " - " & row.descripcionEscenario

                Dim idPlanMejoramientoAmenaza As Integer = row.idPlanMejoramientoAmenaza
                Dim dsAcciones As DsAccionTratamiento = daoAccion.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
                ' Reset per threat; the count covers only actions of the current threat.
                cont = 0
                For Each rowAccionesAmenaza As DsAccionTratamiento.TblAccionTratamientoRow In dsAcciones.TblAccionTratamiento
                    If Not rowAccionesAmenaza.IsfechaCompromisoNull Then
                        cont += 1
                    Else
                        cont = cont
                    End If
                Next
                ' Example: 2 actions both dated gives 2 = 2, finished; no actions gives 0 = 0,
                ' finished.
                If cont = dsAcciones.TblAccionTratamiento.Count Then
                    dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).terminado = True
                Else
                    dsAmenazasDestinoConsultado.TblEstudioAmenaza(numRowAmenaza).terminado = False
                End If

                numRowAmenaza = numRowAmenaza + 1
            Next

            Dim idEstudioActual As Integer
            ' Row 0 supplies the study when threats exist; otherwise the study is resolved from
            ' the general plan, which uses db before the transaction is begun.
            If dsAmenazasConsutlado.TblEstudioAmenaza.Count > 0 Then
                idEstudioActual = dsAmenazasConsutlado.TblEstudioAmenaza(0).idEstudio
            Else
                idEstudioActual = daoAccion.ConsultarIdEstudioPorIdPlanMejoramientoGeneral(idPlanMejoramientoGeneral, db)
            End If

            ' With no threats the set counts as complete, so an empty result can still finish the
            ' stage and the study.
            If dsAmenazasConsutlado.TblEstudioAmenaza.Count > 0 Then
                For Each row As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenazasDestinoConsultado.TblEstudioAmenaza
                    If row.terminado = False Then
                        terminadoAmenaza = False
                        Exit For
                    Else
                        terminadoAmenaza = True
                    End If
                Next
            Else
                terminadoAmenaza = True
            End If

            If actualizarEstado Then
                Try
                    db.BeginTran()
                    ' Any unfinished threat keeps "PlanearSeguimiento7" running and skips the
                    ' study-closing steps.
                    If terminadoAmenaza = False Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudioActual, "MetodologiaSistemaGestionDeRiesgos", "PlanearSeguimiento7", Core.MaquinaDeEstados.EstadoPosible.EstadoEnEjecucion, db)
                    Else
                        Dim daoProc As New DaoProceso
                        Dim idMenuIncio As Integer
                        idMenuIncio = daoProc.ObtenerMenu("PlanearSeguimiento7")
                        Dim idMenuIngresoAccion As Integer = daoProc.ObtenerMenu("IngresarEncargados")
                        Dim lastEstadoTerminado As Integer
                        ' Uses the larger of the two menu ids as the reference. Example:
                        ' "PlanearSeguimiento7" 40 and "IngresarEncargados" 42 queries with 42.
                        If idMenuIncio > idMenuIngresoAccion Then
                            lastEstadoTerminado = daoProc.UltimoEstadoTerminado(idEstudioActual, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, idMenuIncio)
                        Else
                            lastEstadoTerminado = daoProc.UltimoEstadoTerminado(idEstudioActual, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, idMenuIngresoAccion)
                        End If
                        ' Updates unless the last finished state is past both menu ids. Example:
                        ' 40 and 42 with last finished 41 updates; with 43 nothing changes.
                        If Not (lastEstadoTerminado > idMenuIncio And lastEstadoTerminado > idMenuIngresoAccion) Then
                            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudioActual, "MetodologiaSistemaGestionDeRiesgos", "PlanearSeguimiento7", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, db)
                            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudioActual, "MetodologiaSistemaGestionDeRiesgos", "IngresarEncargados", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, db)
                            ' This call is not passed db; it reads the study and updates the
                            ' monitoring through its own data access rather than through this
                            ' transaction.
                            ActualizarEstadoMonitoreoATerminado(idEstudioActual)
                            ' The study's finished flag is written with db, so it commits or rolls
                            ' back with the two state updates above.
                            daoEstudio.ActualizarEstudioTerminado(idEstudioActual, True, db)
                        End If
                    End If
                    db.CommitTran()
                Catch ex As Exception
                    db.RollbackTran()
                    Throw ex
                Finally
                    db.Close()
                End Try
            End If
            Return dsAmenazasDestinoConsultado
        End Function

        ''' <summary>
        ''' Loads the plan's threats for follow-up execution, labels each as finished or not, and
        ''' optionally advances the follow-up step. tipoPlan 4 uses the plain query and the
        ''' "EjecutarSeg" step; any other value uses the stage-seven query with company, study and
        ''' monitoring, and the "EjecutarSeguimientoMonitoreo" step. The returned dataset is the
        ''' DAO's own, with estado_descripcionAmenaza filled in on each row.
        ''' </summary>
        Public Function ConsultarAmenazasYEstadoEnEjecutarSeguimiento(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal tipoPlan As Integer, ByVal actualizarEstado As Boolean, ByVal idEstudioEscenario As Integer) As DsPlanMejoramientoAmenaza
            Dim daoPlanManeoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Dim dsPlanAmenaza As DsPlanMejoramientoAmenaza
            Dim daoAccion As IDaoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
            Dim dsAcciones As DsAccionTratamiento

            If tipoPlan = 4 Then
                dsPlanAmenaza = daoPlanManeoRiesgo.ConsultarAmenazasYEstadoEnEjecutarSeguimiento(idPlanMejoramientoGeneral, idEstudioEscenario)
            Else
                dsPlanAmenaza = daoPlanManeoRiesgo.ConsultarAmenazasYEstadoEnEjecutarSeguimientoEtapa7(idEmpresa, idEstudio, idMonitoreo, idPlanMejoramientoGeneral, idEstudioEscenario)
            End If
            Dim numerorRegistros As Integer
            numerorRegistros = dsPlanAmenaza.TblPlanMejoramientoAmenaza.Count
            Dim contadorAmenazasTerminadas As Integer
            Dim contadorAcionTerminadas As Integer
            Dim rowAccionTratamiento As DsAccionTratamiento.TblAccionTratamientoRow
            Dim contadorAccionTratamiento As Integer
            ' Rows of this table are the plan-threat rows returned by the DAO and are modified in
            ' place.
            For Each rowPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow In dsPlanAmenaza.TblPlanMejoramientoAmenaza.Rows

                dsAcciones = daoAccion.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(rowPlanMejoramientoAmenaza.idPlanMejoramientoAmenaza)
                ' Total actions for this threat, compared below with how many of them qualify.
                contadorAccionTratamiento = dsAcciones.TblAccionTratamiento.Count
                contadorAcionTerminadas = 0
                For Each rowAccionTratamiento In dsAcciones.TblAccionTratamiento.Rows
                    ' Only actions whose valorRecomendacion differs from 3 are counted. Example:
                    ' values 1, 3, 2 give 2 counted out of 3, so the threat is not finished.
                    If rowAccionTratamiento.valorRecomendacion <> 3 Then
                        contadorAcionTerminadas += 1
                    End If
                Next
                ' A threat also needs nonzero idEfectividad and idEstadoriesgo; with no actions 0
                ' = 0 holds, so those two fields alone decide.
                If contadorAcionTerminadas = contadorAccionTratamiento And rowPlanMejoramientoAmenaza.idEfectividad <> 0 And rowPlanMejoramientoAmenaza.idEstadoriesgo <> 0 Then
                    ' The label is "idAmenaza - descripcionAmenaza - " followed by the lblSi
                    ' resource text; String.Format with a single argument returns that text
                    ' unchanged.
                    rowPlanMejoramientoAmenaza.estado_descripcionAmenaza = rowPlanMejoramientoAmenaza.idAmenaza & " - " & rowPlanMejoramientoAmenaza.descripcionAmenaza & " - " & String.Format(My.Resources.DescripcionErrores.lblSi)
                    contadorAmenazasTerminadas = contadorAmenazasTerminadas + 1
                Else
                    rowPlanMejoramientoAmenaza.estado_descripcionAmenaza = rowPlanMejoramientoAmenaza.idAmenaza & " - " & rowPlanMejoramientoAmenaza.descripcionAmenaza & " - " & String.Format(My.Resources.DescripcionErrores.lblNo)
                End If
            Next

            ' Declared without a type, so it holds Object and is converted with CInt where the
            ' state updates need an Integer.
            Dim idEstudioActual

            ' Read even when actualizarEstado is False; row 0 must exist, otherwise this throws
            ' before any state change.
            Dim dsPlanMejoramentoGeneral As DsPlanMejoramientoGeneral = daoPlanManeoRiesgo.ConsultarPlanMejoramientoGeneralPorIdPlanMejoramientoGeneral(idPlanMejoramientoGeneral)
            idEstudioActual = dsPlanMejoramentoGeneral.TblPlanMejoramientoGeneral(0).idEstudio
            If actualizarEstado Then
                If tipoPlan = 4 Then
                    ' Any finished threat sets the step running. Example: 2 of 5 finished sets it
                    ' running only; 0 of 5 changes nothing.
                    If contadorAmenazasTerminadas > 0 Then
                        ' Each update gets its own handle and transaction, so the running update
                        ' stays committed even if the finished update below fails.
                        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                        Try
                            db.BeginTran()
                            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(CInt(idEstudioActual), "MetodologiaSistemaGestionDeRiesgos", "EjecutarSeg", Core.MaquinaDeEstados.EstadoPosible.EstadoEnEjecucion, db)
                            db.CommitTran()
                        Catch ex As Exception
                            db.RollbackTran()
                            Throw ex
                        Finally
                            db.Close()
                        End Try
                    End If
                    ' Runs after the block above, so with 3 of 3 finished the step goes to running
                    ' and then to finished; with 0 threats, 0 = 0 marks it finished directly.
                    If contadorAmenazasTerminadas = numerorRegistros Then
                        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                        Try
                            db.BeginTran()
                            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(CInt(idEstudioActual), "MetodologiaSistemaGestionDeRiesgos", "EjecutarSeg", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, db)
                            db.CommitTran()
                        Catch ex As Exception
                            db.RollbackTran()
                            Throw ex
                        Finally
                            db.Close()
                        End Try
                    End If
                Else

                    ' Same two-step rule as the tipoPlan 4 branch, applied to
                    ' "EjecutarSeguimientoMonitoreo".
                    If contadorAmenazasTerminadas > 0 Then
                        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                        Try
                            db.BeginTran()
                            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(CInt(idEstudioActual), "MetodologiaSistemaGestionDeRiesgos", "EjecutarSeguimientoMonitoreo", Core.MaquinaDeEstados.EstadoPosible.EstadoEnEjecucion, db)
                            db.CommitTran()
                        Catch ex As Exception
                            db.RollbackTran()
                            Throw ex
                        Finally
                            db.Close()
                        End Try
                    End If
                    ' Example: 4 of 4 finished commits running first, then finished, in two
                    ' separate transactions.
                    If contadorAmenazasTerminadas = numerorRegistros Then
                        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                        Try
                            db.BeginTran()
                            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(CInt(idEstudioActual), "MetodologiaSistemaGestionDeRiesgos", "EjecutarSeguimientoMonitoreo", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, db)
                            db.CommitTran()
                        Catch ex As Exception
                            db.RollbackTran()
                            Throw ex
                        Finally
                            db.Close()
                        End Try
                    End If
                End If

            End If
            ' Returns the DAO dataset itself, now carrying the labels written in the loop.
            Return dsPlanAmenaza
        End Function
        ''' <summary>
        ''' Pass-through returning the general plan for one id; the follow-up method above reads its
        ''' row 0 for the study id.
        ''' </summary>
        Public Function ConsultarPlanMejoramientoGeneralPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer) As DsPlanMejoramientoGeneral
            Dim daoPlanManeoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)

            Return daoPlanManeoRiesgo.ConsultarPlanMejoramientoGeneralPorIdPlanMejoramientoGeneral(idPlanMejoramientoGeneral)
        End Function
        ''' <summary>
        ''' Monitoring counterpart of GuardarPlanMejoramientoAmenaza with the same pertenece rules
        ''' in one transaction; here the action DAO comes from the locator, and the scenario id is
        ''' set explicitly per row.
        ''' </summary>
        Public Sub GuardarPlanMejoramientoMonitoreoAmenaza(ByVal planMejoramientoAmenaza As DsPlanMejoramientoAmenaza)

            Dim daoPlanManeoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Dim daoAccion As IDaoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim resultadoConsulta As DsPlanMejoramientoAmenaza
            Dim tieneAccionTratamiento As Boolean
            Try
                db.BeginTran()
                Dim idPlanMejoraminetoAmenaza As Integer
                Dim idPlanMejoramientoGeneral As Integer
                Dim idAmenazaGeneral As Integer
                Dim idEscenario As Integer
                For Each rowPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow In planMejoramientoAmenaza.TblPlanMejoramientoAmenaza
                    idPlanMejoramientoGeneral = rowPlanMejoramientoAmenaza.idPlanMejoramientoGeneral
                    idAmenazaGeneral = rowPlanMejoramientoAmenaza.idEstudioAmenaza
                    ' Reset for every row so that a null scenario is looked up as 0 instead of
                    ' reusing the previous row's scenario.
                    idEscenario = 0
                    If Not rowPlanMejoramientoAmenaza.IsidEstudioEscenarioNull Then
                        idEscenario = rowPlanMejoramientoAmenaza.idEstudioEscenario
                    End If
                    resultadoConsulta = daoPlanManeoRiesgo.ConsultarExistenciaDeAmenazaEnPlanMejoramientoAmenaza(idPlanMejoramientoGeneral, idAmenazaGeneral, idEscenario, db)
                    If rowPlanMejoramientoAmenaza.pertenece = True Then
                        ' Count below 1 is the empty case, so a row flagged True is inserted only
                        ' when no stored match exists.
                        If resultadoConsulta.TblPlanMejoramientoAmenaza.Count < 1 Then
                            daoPlanManeoRiesgo.GuardarPlanMejoramientoAmenaza(rowPlanMejoramientoAmenaza, db)
                        End If
                    ElseIf rowPlanMejoramientoAmenaza.pertenece = False AndAlso resultadoConsulta.TblPlanMejoramientoAmenaza.Count = 1 Then
                        idPlanMejoraminetoAmenaza = resultadoConsulta.TblPlanMejoramientoAmenaza(0).idPlanMejoramientoAmenaza
                        ' This check runs through its own IDataBase from the locator, not through
                        ' the transaction's db.
                        tieneAccionTratamiento = ConsultarExistenciaAccionesTratamiento(idPlanMejoraminetoAmenaza)
                        If tieneAccionTratamiento Then
                            daoAccion.EliminarAccionTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoraminetoAmenaza, db)
                        End If
                        ' Deleted after its actions, within the same transaction as the other
                        ' rows.
                        daoPlanManeoRiesgo.EliminarPlanMejoramientoAmenaza(rowPlanMejoramientoAmenaza, db)
                    End If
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
        ''' Pass-through to the monitoring version of the DAO query for editing plan-threat
        ''' membership.
        ''' </summary>
        Public Function ConsultarAmenazasParaActualizarPlanMejoramientoAmenazaMonitoreo(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza
            Dim daoPlanManejoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Dim dsAmenazasEstudio As DsEstudioAmenaza = daoPlanManejoRiesgo.ConsultarAmenazasParaActualizarPlanMejoramientoAmenazaDeMonitoreo(idEstudio, idPlanMejoramientoGeneral)
            Return dsAmenazasEstudio
        End Function

        ''' <summary>
        ''' Mitigation-plan variant: threats come from
        ''' ConsultarAmenazasQueRequierenPlanMitigacionRiesgo and terminado uses the same rule as
        ''' the management plan, at least one action and a nonzero idManejabilidad. The study id and
        ''' overall completion are worked out only when actualizarEstado is True, and unlike the
        ''' follow-up variants there is no last-finished check before updating.
        ''' </summary>
        Public Function ConsultarAmenazasQueRequierenPlanMitigacionRiesgo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
            Dim daoPlanManejoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Dim daoAccion As IDaoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim dsAmenazasConsutlado As DsEstudioAmenaza
            Dim DsAmenazasDestino As New DsEstudioAmenaza
            Dim numRowAmenaza As Integer = 0
            dsAmenazasConsutlado = daoPlanManejoRiesgo.ConsultarAmenazasQueRequierenPlanMitigacionRiesgo(idEmpresa, idEstudio, idMonitoreo, idPlanMejoramientoGeneral)
            For Each row As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenazasConsutlado.TblEstudioAmenaza
                DsAmenazasDestino.TblEstudioAmenaza.AddTblEstudioAmenazaRow(DsAmenazasDestino.TblEstudioAmenaza.NewTblEstudioAmenazaRow())
                DsAmenazasDestino.TblEstudioAmenaza(numRowAmenaza).idAmenaza = row.idAmenaza
                DsAmenazasDestino.TblEstudioAmenaza(numRowAmenaza).idEstudioAmenaza = row.idEstudioAmenaza
                DsAmenazasDestino.TblEstudioAmenaza(numRowAmenaza).descripcionAmenaza = row.descripcionAmenaza
                DsAmenazasDestino.TblEstudioAmenaza(numRowAmenaza).idProteccionEmpresa = row.idProteccionEmpresa
                DsAmenazasDestino.TblEstudioAmenaza(numRowAmenaza).proteccionExistente = row.proteccionExistente
                DsAmenazasDestino.TblEstudioAmenaza(numRowAmenaza).colorNivel = row.colorNivel
                DsAmenazasDestino.TblEstudioAmenaza(numRowAmenaza).idManejabilidad = row.idManejabilidad
                DsAmenazasDestino.TblEstudioAmenaza(numRowAmenaza).idPlanMejoramientoAmenaza = row.idPlanMejoramientoAmenaza
                ' Scenario text gets the same "id - description" prefix as the stage-seven
                ' variant.
                DsAmenazasDestino.TblEstudioAmenaza(numRowAmenaza).descripcionEscenario = row.idEscenario & " - " & row.descripcionEscenario
                Dim idPlanMejoramientoAmenaza As Integer = row.idPlanMejoramientoAmenaza
                Dim dsAcciones As DsAccionTratamiento = daoAccion.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
                ' Example: 1 action and idManejabilidad 2 gives True; 1 action and idManejabilidad
                ' 0 gives False.
                If dsAcciones.TblAccionTratamiento.Count > 0 And row.idManejabilidad <> 0 Then
                    DsAmenazasDestino.TblEstudioAmenaza(numRowAmenaza).terminado = True
                Else
                    DsAmenazasDestino.TblEstudioAmenaza(numRowAmenaza).terminado = False
                End If
                numRowAmenaza = numRowAmenaza + 1
            Next
            If actualizarEstado Then
                Dim terminadoAmenaza As Boolean
                Dim idEstudioActual As Integer
                ' Row 0 gives the study id; with no threats it is resolved from the general plan
                ' through db before the transaction starts.
                If dsAmenazasConsutlado.TblEstudioAmenaza.Count > 0 Then
                    idEstudioActual = dsAmenazasConsutlado.TblEstudioAmenaza(0).idEstudio
                Else
                    idEstudioActual = daoAccion.ConsultarIdEstudioPorIdPlanMejoramientoGeneral(idPlanMejoramientoGeneral, db)
                End If
                ' An empty threat set counts as complete, so it closes both corrective-action
                ' steps and opens "PlanearSeguimiento7".
                If dsAmenazasConsutlado.TblEstudioAmenaza.Count > 0 Then
                    For Each row As DsEstudioAmenaza.TblEstudioAmenazaRow In DsAmenazasDestino.TblEstudioAmenaza
                        If row.terminado = False Then
                            terminadoAmenaza = False
                            Exit For
                        Else
                            terminadoAmenaza = True
                        End If
                    Next
                Else
                    terminadoAmenaza = True
                End If
                Try
                    db.BeginTran()
                    ' Unfinished threats set both corrective-action steps running; they are always
                    ' updated as a pair.
                    If terminadoAmenaza = False Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudioActual, "MetodologiaSistemaGestionDeRiesgos", "DiseñarAccionesCorrectivas", Core.MaquinaDeEstados.EstadoPosible.EstadoEnEjecucion, db)
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudioActual, "MetodologiaSistemaGestionDeRiesgos", "IngresarAccionCorrectiva", Core.MaquinaDeEstados.EstadoPosible.EstadoEnEjecucion, db)
                    Else
                        ' Marking both corrective steps finished and setting "PlanearSeguimiento7"
                        ' running in one commit moves the study on to the next step atomically.
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudioActual, "MetodologiaSistemaGestionDeRiesgos", "DiseñarAccionesCorrectivas", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, db)
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudioActual, "MetodologiaSistemaGestionDeRiesgos", "IngresarAccionCorrectiva", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, db)
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudioActual, "MetodologiaSistemaGestionDeRiesgos", "PlanearSeguimiento7", Core.MaquinaDeEstados.EstadoPosible.EstadoEnEjecucion, db)
                    End If
                    db.CommitTran()
                Catch ex As Exception
                    db.RollbackTran()
                    Throw ex
                Finally
                    db.Close()

                End Try
            End If
            Return DsAmenazasDestino
        End Function
        ''' <summary>
        ''' Reads the study, takes its idMonitoreoActual from row 0 and passes it with the fixed
        ''' value 2 to GestorMonitoreoRiesgos. No db is passed, so the update runs outside any
        ''' transaction a caller may hold; an empty study result throws before the update.
        ''' </summary>
        Public Sub ActualizarEstadoMonitoreoATerminado(ByVal idEstudio As Integer)
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Dim gestorMonitoreo As GestorMonitoreoRiesgos = GestorMonitoreoRiesgos.getInstance()
            Dim dsEstudioConsultado As DsEstudio = daoEstudio.ConsultarEstudioPoridEstudio(idEstudio)
            Dim idMonitoreoActual As Integer = dsEstudioConsultado.TblEstudio(0).idMonitoreoActual
            Dim estado As Integer = 2
            gestorMonitoreo.ActualizarEstadoMonitoreoPorIdMonitoreo(idMonitoreoActual, estado)

        End Sub
        ''' <summary>
        ''' Marks "DefinirImpactoAmenaza" finished when every threat returned for the plan has at
        ''' least one impacted factor, otherwise running. Company, study and monitoring ids are read
        ''' from row 0 before the loop, so an empty result throws before any transaction is begun.
        ''' </summary>
        Public Sub ActualizarEstadoDefiinicionDebilidadesDeAmenaza(ByVal idPlanMejoramientoGeneral As Integer)
            Dim daoEstudioAmenaza As IDaoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
            Dim daoFactorImpactadoEstudioAmenaza As IDaoFactorImpactadoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFactorImpactadoEstudioAmenaza)


            Dim dsAmenazas As DsEstudioAmenaza = daoEstudioAmenaza.ConsultarAmenazasQueRequierenDefinicionImpacto(idPlanMejoramientoGeneral)
            Dim idEmpresa As Integer = dsAmenazas.TblEstudioAmenaza(0).idEmpresa
            Dim idEstudio As Integer = dsAmenazas.TblEstudioAmenaza(0).idEstudio
            Dim idMonitoreo As Integer = dsAmenazas.TblEstudioAmenaza(0).idMonitoreo
            Dim cont As Integer = 0
            ' Each threat is queried with the same company and monitoring ids taken from row 0.
            For Each rowAmnenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenazas.TblEstudioAmenaza
                Dim idEstudioAmenaza As Integer = rowAmnenaza.idEstudioAmenaza
                Dim dsEstudioAmenazaImpacto As DsFactorImpactadoEstudioAmenaza = daoFactorImpactadoEstudioAmenaza.ConsultarAspectosImpactadosPorIdEstudioAmenaza(idEstudioAmenaza, idEmpresa, idMonitoreo)
                ' Example: 4 threats where 3 have impacted factors gives cont 3, which differs
                ' from 4, so the step stays running.
                If dsEstudioAmenazaImpacto.TblFactorImpactadoEstudioAmenaza.Count > 0 Then
                    cont += 1
                Else
                    cont = cont
                End If
            Next
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                db.BeginTran()
                ' Equality of the count with the number of threats is the only completion test;
                ' one threat lacking factors keeps the step running.
                If cont = dsAmenazas.TblEstudioAmenaza.Count Then
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DefinirImpactoAmenaza", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, db)
                Else
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DefinirImpactoAmenaza", Core.MaquinaDeEstados.EstadoPosible.EstadoEnEjecucion, db)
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
        ''' Marks "ReportesEtapaCuatro" running and then finished in one transaction, but only when
        ''' no state beyond that menu id has already finished. Example: menu id 18 with last
        ''' finished 18 updates; with last finished 20 nothing is written.
        ''' </summary>
        Public Sub ActualizarEstadoConsolidadoReportes(ByVal idEstudio As Integer)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                Dim daoProc As New DaoProceso
                ' Menu id used as the position of the reports step for the ordered comparison
                ' below.
                Dim idMenuConsolidadoReportes As Integer = daoProc.ObtenerMenu("ReportesEtapaCuatro")
                Dim lastEstadoTerminado As Integer = daoProc.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, idMenuConsolidadoReportes)
                If lastEstadoTerminado <= idMenuConsolidadoReportes Then
                    ' The transaction is begun only when an update is due, so the skip path writes
                    ' nothing.
                    db.BeginTran()
                    ' The instance is moved through running before finished, both in the same
                    ' commit.
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ReportesEtapaCuatro", Core.MaquinaDeEstados.EstadoPosible.EstadoEnEjecucion, db)
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ReportesEtapaCuatro", Core.MaquinaDeEstados.EstadoPosible.EstadoTerminado, db)
                    db.CommitTran()
                End If
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Parameters are typed Object and passed through unchanged to the plan DAO; this is the
        ''' same existence query that GuardarPlanMejoramientoGeneral uses as its duplicate guard.
        ''' </summary>
        Public Function ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo(ByVal idEstudio As Object, ByVal tipoPlan As Object) As DsPlanMejoramientoGeneral
            Dim daoPlanMejoramientoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Dim dsPlanGeneral As DsPlanMejoramientoGeneral = daoPlanMejoramientoRiesgo.ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo(idEstudio, tipoPlan)
            Return dsPlanGeneral


        End Function
    End Class

End Namespace
