' Business logic for saving and reading the characterization of a study (process or application,
' parts A and B) and its technical sheet, built on DAOs taken from LocalizadorAccesoDatos. Each
' save method opens a transaction on one IDataBase and marks a state-machine step of
' "MetodologiaSistemaGestionDeRiesgos" as enProceso. It then writes the main record and syncs the
' relation rows (scenarios for part A, areas for part B) through a private helper. It marks the
' step terminado when at least one relation row is selected, and finally commits, or rolls back
' and rethrows, always closing the db. The query methods hand straight through to the DAO, and the
' existence checks return True when the returned table has any rows. One shared instance is
' reached through getInstance.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Core.MaquinaDeEstados

Namespace GestorSGR
Public Class GestorCaracterizacion

    ''' <summary>
    ''' Lazily created shared instance; the class keeps no other fields, so every method works only
    ''' on its arguments and on services fetched fresh from the locator.
    ''' </summary>
    Private Shared instance As GestorCaracterizacion = Nothing
    ''' <summary>
    ''' Private constructor, so callers must go through getInstance.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared Function getInstance() As GestorCaracterizacion
        ' The first call creates the instance; every later call returns that same object.
        If IsNothing(instance) Then
            instance = New GestorCaracterizacion
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Guarda la caracterizacion de proceso A
    ''' </summary>
    ''' <param name="dsProceso"></param>
    ''' <remarks></remarks>
    Public Sub GuardarCaracterizacionProcesoA(ByVal dsProceso As DsProceso, ByVal dsEstudioEscenario As DsEstudioEscenario)

        ' Every DAO and the db are fetched per call, and the same db object is handed to each
        ' write below, so they all run between the BeginTran and CommitTran of this call.
        Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
        Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim dsEstudioArea As DsEstudioArea
        ' Stays False for the whole method, so each save of process part A stores the study as not
        ' finished.
        Dim estudioTerminado As Boolean = False
        Try
            db.BeginTran()
            ' The study id comes from the first process row, so dsProceso must hold at least one
            ' row; an empty table throws here, after BeginTran, and lands in the rollback below.
            Dim idEstudio As Integer = dsProceso.TblProceso(0).idEstudio

            ' The step is set to enProceso before any data is written and is passed the open db,
            ' like the writes that follow.
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                                                                 "MetodologiaSistemaGestionDeRiesgos", _
                                                                 "CaracterizacionEstudioA", _
                                                                 EstadoPosible.enProceso, _
                                                                 db)

            Dim IdProceso As Integer = daoCaracterizacion.GuardarProceso(dsProceso, db)
            ' Flags the study as not finished, using the False held in estudioTerminado.
            daoEstudio.ActualizarEstudioTerminado(idEstudio, estudioTerminado, db)

            ' Relation rows are synced only when the table has rows; an empty table would make the
            ' helper's loop do nothing anyway.
            If dsEstudioEscenario.TblEstudioEscenario.Count > 0 Then
                GuardarRelacionEstudioEscenario(dsEstudioEscenario, db)
            End If

            ' Completion rule: part A counts as finished when any scenario row is selected. For
            ' rows with seleccionado False, True, False, the loop stops at the second row and
            ' estudioFinalizado becomes True. If every row is False, the step stays enProceso.
            If dsEstudioEscenario.TblEstudioEscenario.Rows.Count > 0 Then

                Dim estudioFinalizado As Boolean = False
                For Each estudioEscenarioRow As DsEstudioEscenario.TblEstudioEscenarioRow In dsEstudioEscenario.TblEstudioEscenario
                    If estudioEscenarioRow.seleccionado Then
                        estudioFinalizado = True
                        Exit For
                    End If

                Next

                If estudioFinalizado Then

                    ' Moves part A from enProceso to terminado in the same transaction.
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                                                                         "MetodologiaSistemaGestionDeRiesgos", _
                                                                         "CaracterizacionEstudioA", _
                                                                         EstadoPosible.terminado, _
                                                                         db)
                    ' Reads the areas already stored for the study, called without the db
                    ' argument.
                    dsEstudioArea = daoEstudioArea.ConsultarAreasPorIdEstudio(idEstudio)

                    ' When the study already has at least one area row, part B is also marked
                    ' terminado. With none, part B's state is left unchanged.
                    If dsEstudioArea.TblEstudioArea.Count > 0 Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                                                                 "MetodologiaSistemaGestionDeRiesgos", _
                                                                 "CaracterizacionEstudioB", _
                                                                 EstadoPosible.terminado, _
                                                                 db)
                    End If

                End If
            End If

            ' Commits only after the record, the relations and all state changes have gone
            ' through.
            db.CommitTran()
        Catch Ex As Exception
            ' Any failure undoes the whole transaction and is rethrown to the caller. The Finally
            ' block closes the db on both the success and the failure path.
            db.RollbackTran()
            Throw Ex
        Finally
            db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Gurada la caracterizacion parte aplicacion A
    ''' </summary>
    ''' <param name="aplicacion"></param>
    ''' <remarks></remarks>
    Public Sub GuardarCaracterizacionAplicacion(ByVal aplicacion As DsAplicacion, ByVal dsEstudioEscenario As DsEstudioEscenario)
        ' Same flow as the process variant, with two differences: no study-finished flag is
        ' written, and the scenario helper is called without first checking the row count.
        Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim dsEstudioArea As DsEstudioArea

        Try
            db.BeginTran()
            ' Needs at least one application row; an empty table throws inside the Try and is
            ' rolled back.
            Dim idEstudio As Integer = aplicacion.TblAplicacion(0).idEstudio

            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                                                                 "MetodologiaSistemaGestionDeRiesgos", _
                                                                 "CaracterizacionEstudioA", _
                                                                 EstadoPosible.enProceso, _
                                                                 db)

            ' Writes the application part A record through the shared transaction.
            Dim idAplicacion As Long = daoCaracterizacion.GuardarAplicacion(aplicacion, db)

            ' Called even for an empty scenario table, where its loop simply does nothing.
            GuardarRelacionEstudioEscenario(dsEstudioEscenario, db)

            ' Same completion rule as process part A: one selected scenario row is enough to mark
            ' CaracterizacionEstudioA terminado.
            If dsEstudioEscenario.TblEstudioEscenario.Rows.Count > 0 Then

                Dim estudioFinalizado As Boolean = False
                For Each estudioEscenarioRow As DsEstudioEscenario.TblEstudioEscenarioRow In dsEstudioEscenario.TblEstudioEscenario
                    If estudioEscenarioRow.seleccionado Then
                        estudioFinalizado = True
                        Exit For
                    End If

                Next

                If estudioFinalizado Then

                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                                                                         "MetodologiaSistemaGestionDeRiesgos", _
                                                                         "CaracterizacionEstudioA", _
                                                                         EstadoPosible.terminado, _
                                                                         db)
                    ' As in process part A, part B is marked terminado too when the study already
                    ' has stored areas.
                    dsEstudioArea = daoEstudioArea.ConsultarAreasPorIdEstudio(idEstudio)

                    If dsEstudioArea.TblEstudioArea.Count > 0 Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                                                                 "MetodologiaSistemaGestionDeRiesgos", _
                                                                 "CaracterizacionEstudioB", _
                                                                 EstadoPosible.terminado, _
                                                                 db)
                    End If
                End If

            End If

            ' Commit, rollback-and-rethrow and close follow the same pattern as
            ' GuardarCaracterizacionProcesoA.
            db.CommitTran()
        Catch Ex As Exception
            db.RollbackTran()
            Throw Ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Syncs scenario relations row by row using seleccionado and idEstudioEscenario. Selected with
    ''' id 0 means not yet stored, so it is inserted. Selected with a non-zero id is already stored
    ''' and left alone. Not selected with a non-zero id is stored but deselected, so it is removed.
    ''' Not selected with id 0 was never stored and is ignored. Example: (True, 0) is inserted,
    ''' (False, 15) is deleted, (False, 0) is skipped.
    ''' </summary>
    Private Sub GuardarRelacionEstudioEscenario(ByVal dsEstudioEscenario As DsEstudioEscenario, ByVal db As AccesoDatos.IDataBase)

        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
        Dim gestorEst As GestorEstudio = GestorEstudio.getInstance()

        For Each tblEstudioEscenarioRow As DsEstudioEscenario.TblEstudioEscenarioRow In dsEstudioEscenario.TblEstudioEscenario.Rows
            If tblEstudioEscenarioRow.seleccionado Then
                ' An idEstudioEscenario of 0 marks a row that has no database record yet.
                If tblEstudioEscenarioRow.idEstudioEscenario = 0 Then
                    daoEstudioEscenario.InsertarEstudioEscenario(tblEstudioEscenarioRow, db)
                End If
            ElseIf Not tblEstudioEscenarioRow.seleccionado AndAlso Not tblEstudioEscenarioRow.idEstudioEscenario = 0 Then
                ' For a deselected stored row, the row's idUsuario is written onto the record
                ' before the cascade delete runs on that same id.
                daoEstudioEscenario.ActualizarUsuarioPorIdEstudioEscenario(tblEstudioEscenarioRow.idEstudioEscenario, tblEstudioEscenarioRow.idUsuario, db)
                'se hace a pie ya que la eliminacion en cascada no tiene el id del campo en la tabla de mas
                Dim accesoImpl As New Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos.DaoEstudioEscenario
                ' The delete goes through the concrete DaoEstudioEscenario class instead of the
                ' locator interface, and it is passed the same db as the other writes.
                accesoImpl.EliminarEstudioEscenarioCascada(tblEstudioEscenarioRow.idEstudioEscenario, db)

            End If
        Next

    End Sub

    ''' <summary>
    ''' consulta si ya hay una caracterización guardada para este estudio
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConsultarExistenciaCaracterizacion(ByVal idEstudio As Integer) As Boolean

        ' Checks only the application table. A study whose characterization was saved as a process
        ' returns False here; use ConsultarExistenciaCaracterizacionProceso for that case.
        Dim dao As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Dim ds As DsAplicacion = dao.ConsultarAplicacionPoridEstudio(idEstudio)
        If ds.TblAplicacion.Count > 0 Then
            Return True
        End If

        Return False

    End Function


    ''' <summary>
    ''' consulta si ya hay una caracterización guardada para este estudio
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConsultarExistenciaCaracterizacionProceso(ByVal idEstudio As Integer) As Boolean

        ' Process counterpart: True when the DAO returns at least one process row for the study,
        ' False for an empty result.
        Dim dao As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Dim ds As DsProceso = dao.ConsultarProcesoPoridEstudio(idEstudio)
        If ds.TblProceso.Count > 0 Then
            Return True
        End If

        Return False

    End Function
    ''' <summary>
    ''' Devuelve la caracterizacion de la aplicación por el IdDeEstudio 
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <returns>Dataset de aplicacion </returns>
    ''' <remarks></remarks>
    Public Function ConsultarAplicacionPoridEstudio(ByVal idEstudio As Integer) As DsAplicacion
        ' Plain read with no transaction; the dataset comes straight from the DAO, as in the next
        ' two methods.
        Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Return daoCaracterizacion.ConsultarAplicacionPoridEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Devuelve la caracterizacion del proceso por el id de proceso
    ''' </summary>
    ''' <param name="idProceso"></param>
    ''' <returns>Dataset de proceso </returns>
    ''' <remarks></remarks>
    Public Function ConsultarProcesoPoridProceso(ByVal idProceso As Integer) As DsProceso
        Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Return daoCaracterizacion.ConsultarProcesoPoridProceso(idProceso)
    End Function

    ''' <summary>
    ''' Devuelve la caracterizacion del proceso por el IdDeEstudio 
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <returns>Dataset de proceso </returns>
    ''' <remarks></remarks>
    Public Function ConsultarProcesoPoridEstudio(ByVal idEstudio As Integer) As DsProceso
        Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Return daoCaracterizacion.ConsultarProcesoPoridEstudio(idEstudio)
    End Function
    ''' <summary>
    ''' Actualiza el proceso en la parte B
    ''' </summary>
    ''' <param name="proceso"></param>
    ''' <remarks></remarks>
    Public Sub GuardarCaracterizacionProcesoB(ByVal proceso As DsProceso, ByVal dsEstudioArea As DsEstudioArea)

        ' Part B for a process: sets CaracterizacionEstudioB to enProceso, updates the existing
        ' process with ActualizarProcesoB and syncs the area relations, all in one transaction.
        Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            ' Needs at least one row in proceso.TblProceso; an empty table throws inside the Try
            ' and is rolled back.
            Dim idEstudio As Integer = proceso.TblProceso(0).idEstudio

            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                                                                 "MetodologiaSistemaGestionDeRiesgos", _
                                                                 "CaracterizacionEstudioB", _
                                                                 EstadoPosible.enProceso, _
                                                                 db)

            Dim numFilas As Integer = daoCaracterizacion.ActualizarProcesoB(proceso, db)

            ' Area relations are synced only when rows were supplied.
            If dsEstudioArea.TblEstudioArea.Count > 0 Then
                GuardarRelacionEstudioArea(dsEstudioArea, db)
            End If

            ' Completion rule for part B: any selected area row finishes the step. For example,
            ' areas with seleccionado False and True give terminado; all False leaves it
            ' enProceso.
            If dsEstudioArea.TblEstudioArea.Rows.Count > 0 Then

                Dim estudioFinalizado As Boolean = False
                For Each estudioAreaRow As DsEstudioArea.TblEstudioAreaRow In dsEstudioArea.TblEstudioArea
                    If estudioAreaRow.seleccionado Then
                        estudioFinalizado = True
                        Exit For
                    End If

                Next

                If estudioFinalizado Then

                    ' Unlike part A, finishing part B changes no other step.
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                                                                         "MetodologiaSistemaGestionDeRiesgos", _
                                                                         "CaracterizacionEstudioB", _
                                                                         EstadoPosible.terminado, _
                                                                         db)
                End If

            End If

            db.CommitTran()
        Catch Ex As Exception
            db.RollbackTran()
            Throw Ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors GuardarRelacionEstudioEscenario for areas: selected rows with id 0 are inserted,
    ''' stored rows that were deselected are removed, and all other rows are left untouched.
    ''' </summary>
    Private Sub GuardarRelacionEstudioArea(ByVal dsEstudioArea As DsEstudioArea, ByVal db As AccesoDatos.IDataBase)

        Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
        Dim gestorEst As GestorEstudio = GestorEstudio.getInstance()
        For Each tblEstudioAreaRow As DsEstudioArea.TblEstudioAreaRow In dsEstudioArea.TblEstudioArea.Rows
            If tblEstudioAreaRow.seleccionado Then
                ' An idEstudioArea of 0 marks an area relation not yet stored.
                If tblEstudioAreaRow.idEstudioArea = 0 Then
                    daoEstudioArea.InsertarEstudioArea(tblEstudioAreaRow, db)
                End If
            ElseIf Not tblEstudioAreaRow.seleccionado AndAlso Not tblEstudioAreaRow.idEstudioArea = 0 Then
                ' Records the row's idUsuario on the area relation before it is removed.
                daoEstudioArea.ActualizacionDeUsuarioPorIdEstudioArea(tblEstudioAreaRow.idEstudioArea, tblEstudioAreaRow.idUsuario)
                ' The removal goes through GestorEstudio.EliminacionEnCascada with the table name,
                ' key column and id as text; for example, id 42 is passed as "42".
                gestorEst.EliminacionEnCascada("EstudioArea", "idEstudioArea", CStr(tblEstudioAreaRow.idEstudioArea), db)

            End If
        Next
    End Sub
    ''' <summary>
    ''' gestiona la logica de negocio de la actualizacion de la aplicacion
    ''' </summary>
    ''' <param name="aplicacion">objeto de transferencia con los datos para la actualizacion</param>
    ''' <remarks></remarks>
    Public Sub GuardarCaracterizacionAplicacionB(ByVal aplicacion As DsAplicacion, ByVal dsEstudioArea As DsEstudioArea)

        ' Application counterpart of GuardarCaracterizacionProcesoB; here the area helper is
        ' called even when the area table is empty.
        Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try
            db.BeginTran()
            ' The study id is taken from the first application row, so aplicacion must not be
            ' empty.
            Dim idEstudio As Integer = aplicacion.TblAplicacion(0).idEstudio

            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                                                                 "MetodologiaSistemaGestionDeRiesgos", _
                                                                 "CaracterizacionEstudioB", _
                                                                 EstadoPosible.enProceso, _
                                                                 db)

            ' Updates the application's part B data through the shared transaction before the area
            ' relations are synced.
            Dim idAplicacion As Long = daoCaracterizacion.ActualizarAplicacionB(aplicacion, db)

            GuardarRelacionEstudioArea(dsEstudioArea, db)

            ' Same completion rule as process part B: one selected area row marks
            ' CaracterizacionEstudioB terminado.
            If dsEstudioArea.TblEstudioArea.Rows.Count > 0 Then

                Dim estudioFinalizado As Boolean = False
                For Each estudioAreaRow As DsEstudioArea.TblEstudioAreaRow In dsEstudioArea.TblEstudioArea
                    If estudioAreaRow.seleccionado Then
                        estudioFinalizado = True
                        Exit For
                    End If

                Next

                If estudioFinalizado Then

                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                                                                         "MetodologiaSistemaGestionDeRiesgos", _
                                                                         "CaracterizacionEstudioB", _
                                                                         EstadoPosible.terminado, _
                                                                         db)

                End If
            End If
            ' Commits the update, the area sync and the state changes together.
            db.CommitTran()
        Catch Ex As Exception
            db.RollbackTran()
            Throw Ex
        Finally
            db.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Guarda la ficha técnica parte A
    ''' </summary>
    ''' <param name="fichaT"></param>
    ''' <remarks>Se debe ubicar en el gestorFT</remarks>
    Public Sub GuardarFichaTecnicaA(ByVal fichaT As DsAplicacion)

        ' Technical sheet part A is a single DAO update in its own transaction. It changes no
        ' state-machine step; the FichaTecnica steps are set only by ActualizaEstadoFichaTecnica.
        Dim daoCaracterizacion As AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            daoCaracterizacion.ActualizarAplicacionFichaTecnicaA(fichaT, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Parameterless lookup that returns the DAO's origin table as is.
    ''' </summary>
    Public Function ConsultarOrigenSistema() As LogicaNegocio.DsOrigenSistema.TblOrigenSistemaDataTable
        Dim daoCaracterizacion As AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Return daoCaracterizacion.ConsultarOrigenSistema()
    End Function
    ''' <summary>
    ''' Guarda la ficha técnica parte Requerimientos
    ''' </summary>
    ''' <param name="requerimiento"></param>
    ''' <remarks></remarks>
    Public Sub GuardarFichaTecnicaB(ByVal requerimiento As DsRequerimientoAplicacion)
        ' Saves the requirements of the technical sheet in one transaction; a failure rolls back
        ' and is rethrown.
        Dim daoCaracterizacion As AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            Dim idrequerimiento As Integer = daoCaracterizacion.GuardarRequerimientoAplicacion(requerimiento, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub
    ''' <summary>
    ''' devuelve el dataset de requerimientos para ese IdDeAplicacion
    ''' </summary>
    ''' <param name="IdAplicacion"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConsultarRequerimiento(ByVal IdAplicacion As Integer) As DsRequerimientoAplicacion
        ' Read-only pass-through keyed by application id, not by study id.
        Dim daoCaracterizacion As AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Return daoCaracterizacion.ConsultarRequerimientoPoridAplicacion(IdAplicacion)
    End Function
    ''' <summary>
    ''' gestiona la consulta de aplicacion para el proceso de la fichaDo
    ''' </summary>
    ''' <param name="IdEstudio"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConsultarAplicacion(ByVal IdEstudio As Integer) As DsAplicacion
        ' Read-only pass-through keyed by study id.
        Dim daoCaracterizacion As AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Return daoCaracterizacion.ConsultarAplicacion(IdEstudio)
    End Function
    ''' <summary>
    ''' Guarda la ficha técnica parte Documentación
    ''' </summary>
    ''' <param name="documentacion"></param>
    ''' <remarks></remarks>
    Public Sub GuardarFichaTecnicaC(ByVal documentacion As DsDocumentacion)
        ' Saves the documentation of the technical sheet in one transaction, with the same
        ' rollback-and-rethrow handling as the other saves.
        Dim daoCaracterizacion As AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            Dim iddocumentacion As Integer = daoCaracterizacion.GuardarDocumentacionAplicacion(documentacion, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Devuelve el DataSet documentación para ese IdDeAplicacion
    ''' </summary>
    ''' <param name="IdAplicacion"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConsultarDocumentacion(ByVal IdAplicacion As Integer) As DsDocumentacion
        ' Read-only pass-through; ConsultarExistenciaDocumentacion uses the same DAO call.
        Dim daoCaracterizacion As AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Return daoCaracterizacion.ConsultarDocumentacionPoridAplicacion(IdAplicacion)
    End Function
    ''' <summary>
    ''' Consulta si ya hay algo guardado en la caracterización para esta aplicacion
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConsultarExistenciaFichaTecnica(ByVal idEstudio As Integer) As Boolean
        ' Returns True when the DAO's technical-sheet query yields at least one application row
        ' for the study, and False for an empty result.
        Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim ds As DsAplicacion = daoCaracterizacion.ConsultarExistenciaFichaTecnica(idEstudio)
        If ds.TblAplicacion.Count > 0 Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' consulta si ya hay documentación guardada para la aplicacion
    ''' </summary>
    ''' <param name="idAplicacion"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConsultarExistenciaDocumentacion(ByVal idAplicacion As Integer) As Boolean
        ' True when the application already has at least one documentation row, and False for an
        ' empty result.
        Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)

        Dim ds As DsDocumentacion = daoCaracterizacion.ConsultarDocumentacionPoridAplicacion(idAplicacion)
        If ds.TblDocumentacion.Count > 0 Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' consulta si ya hay requerimiento guardado paa la aplicacion
    ''' </summary>
    ''' <param name="idAplicacion"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConsultarExistenciaRequerimiento(ByVal idAplicacion As Integer) As Boolean
        ' True when the application already has at least one requirement row, and False for an
        ' empty result.
        Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)

        Dim ds As DsRequerimientoAplicacion = daoCaracterizacion.ConsultarRequerimientoPoridAplicacion(idAplicacion)
        If ds.TblRequerimientoAplicacion.Count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Marks all three technical sheet steps, A, B and C, as terminado in one transaction, in that
    ''' order. If any of the three updates fails, the whole transaction is rolled back and the error
    ''' is rethrown.
    ''' </summary>
    Public Sub ActualizaEstadoFichaTecnica(ByVal idEstudio As Integer)

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try
            db.BeginTran()
            'Actualiza el estado de la ficha técnica
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "FichaTecnicaA", EstadoPosible.terminado, db)
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "FichaTecnicaB", EstadoPosible.terminado, db)
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "FichaTecnicaC", EstadoPosible.terminado, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try

    End Sub

End Class
End Namespace
