' Business-layer logic for an operational event's links to a process, a threat, controls and
' vulnerabilities. It also creates new threats, controls and vulnerabilities that are attached to
' an event as they are saved. Each method gets its data-access objects from LocalizadorAccesoDatos
' on every call and keeps none of them between calls. Read methods hand their arguments to one
' data-access method and return its dataset. Save methods get an IDataBase, begin a transaction,
' pass that db to each write, then commit, or roll back and rethrow on any exception, and always
' close it in Finally.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace GestorRERO

    ''' <summary>
    ''' Reached only through getInstance, because the constructor is private. It has no instance
    ''' fields, so the one shared object carries no state from one call to the next.
    ''' </summary>
    Public Class GestorAnalisisEventoOperativo
        ''' <summary>
        ''' Holds the single instance. It stays Nothing until the first getInstance call creates it.
        ''' </summary>
        Private Shared instance As GestorAnalisisEventoOperativo = Nothing

        ''' <summary>
        ''' Private so that code outside the class cannot create instances and must go through
        ''' getInstance.
        ''' </summary>
        Private Sub New()

        End Sub

        ''' <summary>
        ''' Creates the instance on the first call and returns that same object on every later call.
        ''' </summary>
        Public Shared Function getInstance() As GestorAnalisisEventoOperativo
            If IsNothing(instance) Then
                instance = New GestorAnalisisEventoOperativo()
            End If

            Return instance
        End Function

        ''' <summary>
        ''' Returns the process row linked to the event. GuardarRelacionProcesoEvento runs the same
        ''' query to find the process an event held before it is changed.
        ''' </summary>
        Public Function ConsultarProcesoRelacionadaConEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo
            Dim daoAnalisisEventoOperativo As Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAnalisisEventoOperativo), Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo)

            Return daoAnalisisEventoOperativo.ConsultarDatosDeProcesoRelacionadaConEvento(idEventoOperativo)
        End Function

        ''' <summary>
        ''' Returns the threat row linked to the event. GuardarRelacionAmenazaEvento reads row 0 of
        ''' this query to find the threat being replaced.
        ''' </summary>
        Public Function ConsultarAmenazaRelacionadaConEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo
            Dim daoAnalisisEventoOperativo As Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAnalisisEventoOperativo), Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo)

            Return daoAnalisisEventoOperativo.ConsultarDatosDeAmenazaRelacionadaConEvento(idEventoOperativo)
        End Function


        ''' <summary>
        ''' Saves the event's process link. Only row 0 of proceso.TblAnalisisEventoOperativo is
        ''' read. If the event already has a process with a different id, its threat link and all
        ''' its analysis links are deleted first, in the same transaction. Example: event 12 holds
        ''' process 3 and process 4 is saved, so the threat link and analysis links of 12 are
        ''' deleted before 4 is stored. Saving 3 again skips the deletes and only saves.
        ''' </summary>
        Public Sub GuardarRelacionProcesoEvento(ByVal proceso As DsAnalisisEventoOperativo)
            Dim daoAnalisisEventoOperativo As Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAnalisisEventoOperativo), Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo)
            Dim daoAmenazaEvento As Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenazaEvento), Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento)

            Dim daoEventoControles As Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoControl), Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl)
            Dim daoEventoVulnerabilidad As Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoVulnerabilidad), Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad)
            Dim daoEventoAgente As Com.Alvozo.AccesoDatos.RERO.IDaoEventoAgente = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoAgente), Com.Alvozo.AccesoDatos.RERO.IDaoEventoAgente)
            Dim daoEventoActivo As Com.Alvozo.AccesoDatos.RERO.IDaoEventoActivo = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoActivo), Com.Alvozo.AccesoDatos.RERO.IDaoEventoActivo)

            ' Holds the process link as stored before this save. The comparison below relies on
            ' it.
            Dim datos As DsAnalisisEventoOperativo = Nothing

            ' One IDataBase is shared by every write below, so the deletes and the new link commit
            ' or roll back together.
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Com.Alvozo.AccesoDatos.IDataBase)
            Try
                db.BeginTran()

                ' proceso must hold at least one row. Because this line is inside the Try, an
                ' empty table causes an exception that rolls back and is rethrown.
                Dim idEventoOperativo As Integer = proceso.TblAnalisisEventoOperativo(0).idEventoOperativo
                ' This read is not passed db. It runs before any write, so it sees the process
                ' link from before this save.
                datos = daoAnalisisEventoOperativo.ConsultarDatosDeProcesoRelacionadaConEvento(idEventoOperativo)


                ' With no stored row, the event had no process and nothing is cleaned up.
                If datos.TblAnalisisEventoOperativo.Count > 0 Then
                    ' Cleanup happens only when the stored process and the new process differ.
                    ' Saving the same process again leaves the existing links in place.
                    If datos.TblAnalisisEventoOperativo(0).idProcesoEmpresa <> proceso.TblAnalisisEventoOperativo(0).idProcesoEmpresa Then
                        daoAmenazaEvento.EliminarRelacionAmenazaEvento(idEventoOperativo, db) 'Porque se debe eliminar la relacion DAO_AMENAZA_EVENTO

                        ' Deletes through the caller's db, so a failure in the later save also
                        ' restores these rows.
                        EliminarRelacionesDeAnalisis(idEventoOperativo, db)
                    End If
                End If

                ' Runs on both paths, whether or not a cleanup happened.
                daoAnalisisEventoOperativo.GuardarRelacionProcesoEvento(proceso, db)

                db.CommitTran()
            Catch ex As Exception
                ' The rollback undoes every write made on db, and the same exception goes back to
                ' the caller. Finally closes db on success and on failure.
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Passes the three ids straight to the data-access method and returns its dataset
        ''' unchanged.
        ''' </summary>
        Public Function ConsultarAmenazasRelacionadasAEstudio(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo
            Dim daoAmenazaEvento As Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenazaEvento), Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento)

            Return daoAmenazaEvento.ConsultarAmenazasQueSeEncuentranRelacionadasConUnEstudio(idEstudio, idCategoriaRiesgo, idEventoOperativo)
        End Function

        ''' <summary>
        ''' Links a threat to an event. It reads idAmenaza, idEventoOperativo and idCategoriaRiesgo
        ''' only from row 0. The event's previous threat, if it had one and it differs, may be
        ''' marked not occurred, and the event's analysis links are cleared. The new threat is then
        ''' linked, marked as occurred, and tied to the risk category when that link is missing. All
        ''' writes share one transaction.
        ''' </summary>
        Public Sub GuardarRelacionAmenazaEvento(ByVal amenaza As DsAnalisisEventoOperativo)
            Dim daoAmenazaEvento As Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenazaEvento), Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento)

            Dim daoAnalisisEventoOperativo As Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAnalisisEventoOperativo), Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo)
            Dim daoAnalisisAmenaza As Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAmenaza = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenaza), Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAmenaza)

            Dim daoRiesgoAmenaza As Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoAmenaza = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoRiesgoAmenaza), Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoAmenaza)

            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Com.Alvozo.AccesoDatos.IDataBase)
            Try
                db.BeginTran()

                ' amenaza must hold at least one row. An empty table fails here, inside the Try,
                ' and rolls back.
                Dim idAmenaza As Integer = amenaza.TblAnalisisEventoOperativo(0).idAmenaza

                Dim idEventoOperativo As Integer = amenaza.TblAnalisisEventoOperativo(0).idEventoOperativo
                ' Reads the event's current threat before anything is written, so row 0 still
                ' shows the threat being replaced.
                Dim dtEvento As DsAnalisisEventoOperativo = daoAnalisisEventoOperativo.ConsultarDatosDeAmenazaRelacionadaConEvento(idEventoOperativo)

                ' AndAlso skips the null check when there are no rows. A stored row with a null
                ' idAmenaza means the event had no threat, so no cleanup runs.
                If dtEvento.TblAnalisisEventoOperativo.Count > 0 AndAlso Not dtEvento.TblAnalisisEventoOperativo(0).IsidAmenazaNull() Then
                    ' Saving the threat the event already holds skips the cleanup. The link save,
                    ' the occurrence flag and the category check below still run.
                    If idAmenaza <> dtEvento.TblAnalisisEventoOperativo(0).idAmenaza Then
                        ' This lookup runs on db before the new link is saved, so this event still
                        ' holds the threat being replaced: another event holds it only when more
                        ' than one row comes back.
                        Dim idAmenazaAnterior As Integer = dtEvento.TblAnalisisEventoOperativo(0).idAmenaza
                        ' Passes db, so the lookup runs on the same IDataBase as the writes in
                        ' this transaction.
                        Dim dtAmEvOp As DsAnalisisEventoOperativo = daoAnalisisEventoOperativo.ConsultarAmenazaEnEventoOperativo(idAmenazaAnterior, db)
                        Dim tieneAmenaza As Boolean = dtAmEvOp.TblAnalisisEventoOperativo.Count > 1

                        ' When no other event holds the replaced threat, it is written as not
                        ' occurred.
                        If Not tieneAmenaza Then
                            daoAnalisisAmenaza.ActualizarOcurrenciaEventoOperativo(idAmenazaAnterior, False, db)
                        End If

                        ' Analysis links are cleared only when the threat changes, and after the
                        ' old threat's flag is settled.
                        EliminarRelacionesDeAnalisis(idEventoOperativo, db)
                    End If
                End If


                ' Runs whether or not a previous threat was found.
                daoAmenazaEvento.GuardarRelacionAmenazaEvento(amenaza, db)
                ' idAmenaza gets an occurrence flag on every call, written True since it is now
                ' linked. For example, if the event held threat 5 and threat 7 is saved, 7 is
                ' written True, and 5 is written False when no other event holds it.
                daoAnalisisAmenaza.ActualizarOcurrenciaEventoOperativo(idAmenaza, True, db)


                ' The category comes from the same row 0 as the threat and the event.
                Dim idCategoriaAmenaza As Integer = amenaza.TblAnalisisEventoOperativo(0).idCategoriaRiesgo
                ' This lookup is not passed db. The result decides whether a threat-to-category
                ' link must be created.
                Dim ds_riesgoAmenaza As DsRiesgoAmenaza = daoRiesgoAmenaza.ConsultarRiesgoAmenazaPoridCategoriaRiesgoAndidAmenaza(idCategoriaAmenaza, idAmenaza)

                ' A link is added only when none exists for this pair, so saving the same threat
                ' twice does not add a second category link. Example: threat 7 already tied to
                ' category 2 skips this block.
                If ds_riesgoAmenaza.TblRiesgoAmenaza.Count = 0 Then
                    'se guardan la relacion riesgoamenaza
                    Dim RiesgoAmenaza As New DsRiesgoAmenaza
                    ' A fresh one-row dataset is built. The row is added first, so index 0 is
                    ' valid when the ids are set.
                    RiesgoAmenaza.TblRiesgoAmenaza.AddTblRiesgoAmenazaRow(RiesgoAmenaza.TblRiesgoAmenaza.NewTblRiesgoAmenazaRow)
                    RiesgoAmenaza.TblRiesgoAmenaza(0).idAmenaza = idAmenaza
                    RiesgoAmenaza.TblRiesgoAmenaza(0).idCategoriaRiesgo = idCategoriaAmenaza
                    daoRiesgoAmenaza.GuardarRiesgoAmenaza(RiesgoAmenaza, db)
                End If

                ' Commits the cleanup, the threat link, both occurrence flags and the category
                ' link as one unit.
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Deletes the event's controls, vulnerabilities, agents, assets, third-party interventions
        ''' with recommendations, and roles, each keyed only by event id. It opens no transaction
        ''' and does not close db: both callers pass their own db, so their commit or rollback
        ''' covers these deletes. Protected, because it is only meant to run inside those callers'
        ''' transactions.
        ''' </summary>
        Protected Sub EliminarRelacionesDeAnalisis(ByVal idEventoOperativo As Integer, ByVal db As IDataBase)
            Dim daoAnalisisEventoOperativo As Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAnalisisEventoOperativo), Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo)
            Dim daoAmenazaEvento As Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenazaEvento), Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento)


            Dim daoEventoControles As Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoControl), Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl)
            Dim daoEventoVulnerabilidad As Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoVulnerabilidad), Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad)
            Dim daoEventoAgente As Com.Alvozo.AccesoDatos.RERO.IDaoEventoAgente = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoAgente), Com.Alvozo.AccesoDatos.RERO.IDaoEventoAgente)
            Dim daoEventoActivo As Com.Alvozo.AccesoDatos.RERO.IDaoEventoActivo = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoActivo), Com.Alvozo.AccesoDatos.RERO.IDaoEventoActivo)
            Dim daoRecomendacion As Com.Alvozo.AccesoDatos.RERO.IDaoRecomendacionRero = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoRecomendacionRero), Com.Alvozo.AccesoDatos.RERO.IDaoRecomendacionRero)
            Dim daoEventoCargo As Com.Alvozo.AccesoDatos.RERO.IDaoEventoCargo = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoCargo), Com.Alvozo.AccesoDatos.RERO.IDaoEventoCargo)

            ' The six deletes run in a fixed order on the same db. If one fails, the exception
            ' goes to the caller, which rolls back the deletes that already ran.
            daoEventoControles.EliminarControlesRelacionadosAEvento(idEventoOperativo, db)
            daoEventoVulnerabilidad.EliminarVulnerabilidadesRelacionadasAEvento(idEventoOperativo, db)
            daoEventoAgente.EliminarAgentesRelacionadosAEvento(idEventoOperativo, db)
            daoEventoActivo.EliminarActivosRelacionadosAEvento(idEventoOperativo, db)
            daoRecomendacion.EliminarIntervencionTercerosAndRecomendaciones(idEventoOperativo, db)
            daoEventoCargo.EliminarCargosAsociadosAEvento(idEventoOperativo, db)
        End Sub

        ''' <summary>
        ''' Pass-through to the threat-event data access; the dataset is returned as given.
        ''' </summary>
        Public Function ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo
            Dim daoAmenazaEvento As Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenazaEvento), Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento)

            Return daoAmenazaEvento.ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento(idEventoOperativo)
        End Function

        ''' <summary>
        ''' Pass-through that looks up the company for an event id.
        ''' </summary>
        Public Function ConsultarIdentificadorEmpresaPorIdEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo
            Dim daoAmenazaEvento As Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenazaEvento), Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento)

            Return daoAmenazaEvento.ConsultarIdentificadorEmpresaPorIdEvento(idEventoOperativo)
        End Function

        ''' <summary>
        ''' Pass-through filtered by risk category and company.
        ''' </summary>
        Public Function ConsultarAmenazasMaterializadasPorCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer, ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo
            Dim daoAmenazaEvento As Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenazaEvento), Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento)

            Return daoAmenazaEvento.ConsultarAmenazasMaterializadasPorCategoriaRiesgo(idCategoriaRiesgo, idEmpresa)
        End Function

        ''' <summary>
        ''' Pass-through that searches by threat description within a risk category and company.
        ''' </summary>
        Public Function ConsultarAmenazasPorDescripcionyRelacionConCategoriaRiesgo(ByVal descripcionAmenaza As String, ByVal idCategoriaRiesgo As Integer, ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo
            Dim daoAmenazaEvento As Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenazaEvento), Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento)

            Return daoAmenazaEvento.ConsultarAmenazasPorDescripcionyRelacionConCategoriaRiesgo(descripcionAmenaza, idCategoriaRiesgo, idEmpresa)
        End Function

        ''' <summary>
        ''' Creates or updates a threat and links it to an event. Validation runs before any
        ''' transaction. A stored threat in the same company with the same description, or with the
        ''' same code, but with a different idAmenaza is rejected with an ExceptionLogicaNegocio
        ''' that holds one ErrorLogicaNegocio. A match with the same idAmenaza is the record itself
        ''' being edited, so it is allowed.
        ''' </summary>
        Public Sub GuardarAmenazaRero(ByVal amenaza As DsAmenaza)
            Dim daoRiesgoAmenaza As Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoAmenaza = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoRiesgoAmenaza), Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoAmenaza)

            Dim daoAnalisisAmenaza As Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAmenaza = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenaza), Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAmenaza)
            Dim daoAmenazaEvento As Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenazaEvento), Com.Alvozo.AccesoDatos.RERO.IDaoAmenazaEvento)

            ' Only row 0 of amenaza.TblAmenaza is read, here and in every later step.
            Dim dsExisteAmenaza As DsAmenaza = daoAnalisisAmenaza.ConsultarAmenazaPoridEmpresaAnddescripcionAmenaza(amenaza.TblAmenaza(0).idEmpresa, amenaza.TblAmenaza(0).descripcionAmenaza)

            If dsExisteAmenaza.TblAmenaza.Count > 0 Then

                ' Only the first match is compared. A match whose id equals the incoming id is
                ' treated as the same threat.
                If dsExisteAmenaza.TblAmenaza(0).idAmenaza <> amenaza.TblAmenaza(0).idAmenaza Then
                    Dim control As New ExceptionLogicaNegocio
                    Dim Er As New ErrorLogicaNegocio
                    ' The message is built from a resource format string filled with the rejected
                    ' description.
                    Er.Descripcion = String.Format(My.Resources.DescripcionErrores.AmenazaExistePorConsultarAmenazaPoridEmpresaAnddescripcionAmenaza, amenaza.TblAmenaza(0).descripcionAmenaza)
                    control.agregarError(Er)
                    Throw control
                End If
            End If

            'Validacion codigo

            If amenaza.TblAmenaza(0).codigo <> "" Then
                ' The code check mirrors the description check: same company, first match only,
                ' and a different id is rejected.
                dsExisteAmenaza = daoAnalisisAmenaza.ConsultarAmenazaPoridEmpresaAndcodigo(amenaza.TblAmenaza(0).idEmpresa, amenaza.TblAmenaza(0).codigo)
                If dsExisteAmenaza.TblAmenaza.Count > 0 Then

                    If dsExisteAmenaza.TblAmenaza(0).idAmenaza <> amenaza.TblAmenaza(0).idAmenaza Then
                        Dim control As New ExceptionLogicaNegocio
                        Dim Er As New ErrorLogicaNegocio
                        Er.Descripcion = String.Format(My.Resources.DescripcionErrores.AmenazaExistePorConsultarAmenazaPoridEmpresaAndCodigo, amenaza.TblAmenaza(0).codigo)
                        control.agregarError(Er)
                        Throw control
                    End If

                End If
            End If

            ' db is obtained only after both checks pass, so a rejected threat never opens a
            ' transaction.
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Com.Alvozo.AccesoDatos.IDataBase)
            Try
                db.BeginTran()

                ' GuardarAmenaza returns the id that the event link and the category link below
                ' use. It runs on db, so a later failure rolls it back.
                Dim idAmenaza As Integer = daoAnalisisAmenaza.GuardarAmenaza(amenaza, db)

                'se guardan la relacion amenazaEvento
                Dim analisisEventoOperativo As New DsAnalisisEventoOperativo
                ' The row is added before its fields are set, so TblAnalisisEventoOperativo(0)
                ' refers to it. Only idAmenaza and idEventoOperativo are filled in.
                analisisEventoOperativo.TblAnalisisEventoOperativo.AddTblAnalisisEventoOperativoRow(analisisEventoOperativo.TblAnalisisEventoOperativo.NewTblAnalisisEventoOperativoRow)

                ' The event id comes from the threat row itself, not from a separate argument.
                Dim idEventoOperativo As Integer = amenaza.TblAmenaza(0).idEventoOperativo
                analisisEventoOperativo.TblAnalisisEventoOperativo(0).idAmenaza = idAmenaza
                analisisEventoOperativo.TblAnalisisEventoOperativo(0).idEventoOperativo = idEventoOperativo
                ' Unlike GuardarRelacionAmenazaEvento, this path does not look up a previous
                ' threat, does not set occurrence flags and does not clear analysis links.
                daoAmenazaEvento.GuardarRelacionAmenazaEvento(analisisEventoOperativo, db)


                'se guarda la relacion RiesgoAmenaza
                Dim idCategoriaRiesgo As Integer = amenaza.TblAmenaza(0).idCategoriaRiesgo
                ' This lookup is not passed db. A category link is written only when it returns no
                ' rows.
                Dim ds_riesgoAmenaza As DsRiesgoAmenaza = daoRiesgoAmenaza.ConsultarRiesgoAmenazaPoridCategoriaRiesgoAndidAmenaza(idCategoriaRiesgo, idAmenaza)

                If ds_riesgoAmenaza.TblRiesgoAmenaza.Count = 0 Then
                    'se guardan la relacion riesgoamenaza
                    Dim RiesgoAmenaza As New DsRiesgoAmenaza
                    RiesgoAmenaza.TblRiesgoAmenaza.AddTblRiesgoAmenazaRow(RiesgoAmenaza.TblRiesgoAmenaza.NewTblRiesgoAmenazaRow)
                    RiesgoAmenaza.TblRiesgoAmenaza(0).idAmenaza = idAmenaza
                    RiesgoAmenaza.TblRiesgoAmenaza(0).idCategoriaRiesgo = idCategoriaRiesgo
                    daoRiesgoAmenaza.GuardarRiesgoAmenaza(RiesgoAmenaza, db)
                End If

                ' Commits the threat, its event link and its category link together.
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Pass-through that returns the event's controls as a DsEventoControl.
        ''' </summary>
        Public Function ConsultarControlesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoControl
            Dim daoEventoControles As Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoControl), Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl)

            Return daoEventoControles.ConsultarDatosDeControlesRelacionadosConEvento(idEventoOperativo)
        End Function

        ''' <summary>
        ''' Pass-through that combines a threat, a study and an event to list controls.
        ''' </summary>
        Public Function ConsultarControlesRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As DsEventoControl
            Dim daoEventoControles As Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoControl), Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl)

            Return daoEventoControles.ConsultarControlesRelacionadosConAmenazaAndEvento(idAmenaza, idEstudio, idEventoOperativo)
        End Function

        ''' <summary>
        ''' Synchronises the event's controls with the selection flags in the rows. An empty
        ''' table changes nothing.
        ''' </summary>
        Public Sub GuardarRelacionControlesEvento(ByVal controles As DsEventoControl)
            ' Returns before any data access object or db is obtained, so an empty table opens no
            ' transaction.
            If controles.TblEventoControl.Count = 0 Then Return
            Dim daoEventoControles As Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoControl), Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl)
            Dim daoAmenazaControl As Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAmenazaControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenazaControl), Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAmenazaControl)

            ' Every insert and delete in the loop shares this db.
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Com.Alvozo.AccesoDatos.IDataBase)
            Try
                db.BeginTran()

                ' The threat id is taken from row 0 only and used for every row. If row 0's
                ' idAmenaza is null, the variable keeps its Integer default of 0.
                Dim idAmenaza As Integer
                If Not controles.TblEventoControl(0).IsidAmenazaNull Then idAmenaza = controles.TblEventoControl(0).idAmenaza

                ' For each row, the stored link and the seleccionControl flag decide the action.
                ' Stored and unselected: delete. Not stored and selected: insert, and add the
                ' threat-control link if it is missing. Stored and selected, or not stored and
                ' unselected: nothing happens. Example: control 8 stored but unchecked is removed,
                ' and control 9 checked but new is inserted.
                For Each eventoControlRow As DsEventoControl.TblEventoControlRow In controles.TblEventoControl
                    Dim idEventoOperativo As Integer = eventoControlRow.idEventoOperativo
                    Dim idControl As Integer = eventoControlRow.idControl
                    ' The existence result is converted with CInt, and any value above zero counts
                    ' as an existing link. The check runs on db, so it sees inserts and deletes
                    ' made earlier in this loop.
                    Dim resultado As Integer = CInt(daoEventoControles.ConsultarExistenciaRelacionEventoControl(idEventoOperativo, idControl, db))
                    If resultado > 0 Then
                        If eventoControlRow.seleccionControl = False Then
                            daoEventoControles.EliminarRelacionEventoControl(idEventoOperativo, idControl, db)
                        End If
                    Else
                        If eventoControlRow.seleccionControl = True Then
                            daoEventoControles.InsertarRelacionEventoControl(idEventoOperativo, idControl, db)
                            ' The threat-control lookup is not passed db. A link is written only
                            ' when this lookup finds none.
                            Dim dsAmenazaControlTmp As DsAmenazaControl = daoAmenazaControl.ConsultarAmenazaControlPoridAmenazaAndidControl(idAmenaza, idControl)
                            If dsAmenazaControlTmp.TblAmenazaControl.Count = 0 Then
                                Dim dsAmenazaControl As New DsAmenazaControl
                                dsAmenazaControl.TblAmenazaControl.AddTblAmenazaControlRow(dsAmenazaControl.TblAmenazaControl.NewTblAmenazaControlRow)
                                dsAmenazaControl.TblAmenazaControl(0).idAmenaza = idAmenaza
                                dsAmenazaControl.TblAmenazaControl(0).idControl = idControl
                                daoAmenazaControl.GuardarAmenazaControl(dsAmenazaControl, db)
                            End If
                        End If
                    End If
                Next

                ' The compliance update depends on row 0's cumpleControles only, and the whole
                ' dataset is passed to the update.
                If Not controles.TblEventoControl(0).IscumpleControlesNull Then
                    daoEventoControles.ActulizarCumplimientoDeControlesEnEvento(controles, db)
                End If

                ' Commits every row's change and the compliance update as one unit.
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Creates or updates a control and attaches it to an event and a threat. Duplicate
        ''' description or code checks in the same company run first, with the same different-id
        ''' rule as threats. Inside the transaction the control is saved, then linked to the event
        ''' and to the threat. Neither link is checked for existence here, unlike in
        ''' GuardarRelacionControlesEvento.
        ''' </summary>
        Public Sub GuardarControlRero(ByVal control As DsControl)
            Dim daoAnalisisAmenazaControl As Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAmenazaControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenazaControl), Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAmenazaControl)
            Dim daoEventoControles As Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoControl), Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl)
            Dim daoAnalisisControl As Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoControl), Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoControl)

            ' The lookup takes the company first and then the description. Only row 0 of
            ' control.TblControl is used.
            Dim dsExisteControl As DsControl = daoAnalisisControl.ConsultarControlPordescripcionControlAndidEmpresaValidarNombre(control.TblControl(0).idEmpresa, control.TblControl(0).descripcionControl)


            If dsExisteControl.TblControl.Count > 0 Then

                ' A different id on the first match means another control already uses this
                ' description.
                If dsExisteControl.TblControl(0).idControl <> control.TblControl(0).idControl Then
                    Dim ew As New ExceptionLogicaNegocio
                    Dim err As New ErrorLogicaNegocio
                    err.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorControlRepetido, control.TblControl(0).descripcionControl)
                    ew.agregarError(err)
                    Throw ew
                End If

            End If

            'Validacion codigo

            If control.TblControl(0).codigo <> "" Then
                ' Same rule for the code: the first match with a different id rejects the save.
                dsExisteControl = daoAnalisisControl.ConsultarControlPorcodigoAndidEmpresa(control.TblControl(0).idEmpresa, control.TblControl(0).codigo)

                If dsExisteControl.TblControl.Count > 0 Then

                    If dsExisteControl.TblControl(0).idControl <> control.TblControl(0).idControl Then
                        Dim ew As New ExceptionLogicaNegocio
                        Dim err As New ErrorLogicaNegocio
                        err.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCodigoControlRepetido, control.TblControl(0).codigo)
                        ew.agregarError(err)
                        Throw ew
                    End If

                End If
            End If

            ' db is obtained only after both validations pass.
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Com.Alvozo.AccesoDatos.IDataBase)

            Try
                db.BeginTran()

                ' GuardarControl returns the id used by the two links that follow.
                Dim idControl As Integer = daoAnalisisControl.GuardarControl(control, db)

                Dim idEventoOperativo As Integer = control.TblControl(0).idEventoOperativo
                ' The event id and the threat id both come from row 0 of the control dataset.
                daoEventoControles.InsertarRelacionEventoControl(idEventoOperativo, idControl, db)

                Dim idAmenaza As Integer = control.TblControl(0).idAmenaza
                Dim eventoAmenazaControl As New DsAmenazaControl
                ' A one-row threat-control dataset is built: the row is added first, then its ids
                ' are set.
                eventoAmenazaControl.TblAmenazaControl.AddTblAmenazaControlRow(eventoAmenazaControl.TblAmenazaControl.NewTblAmenazaControlRow)


                eventoAmenazaControl.TblAmenazaControl(0).idAmenaza = idAmenaza
                eventoAmenazaControl.TblAmenazaControl(0).idControl = idControl
                ' Written on db, so a failure here also rolls back the saved control and its event
                ' link.
                daoAnalisisAmenazaControl.GuardarAmenazaControl(eventoAmenazaControl, db)


                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Pass-through that lists an event's controls according to their relation with a threat.
        ''' </summary>
        Public Function ConsultarRelacionAmenazaControlParaRero(ByVal idEventoOperativo As Integer, ByVal idAmenaza As Integer) As DsEventoControl
            Dim daoEventoControles As Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoControl), Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl)
            Return daoEventoControles.ConsultarControlesSegunRelacionConAmenaza(idEventoOperativo, idAmenaza)
        End Function

        ''' <summary>
        ''' Pass-through that looks up a control by id for an event within a company.
        ''' </summary>
        Public Function BuscarDatosControlPorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idControl As Integer, ByVal idEmpresa As Integer) As DsEventoControl
            Dim daoEventoControles As Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoControl), Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl)
            Return daoEventoControles.ConsultarControlesParaReroSegunIdentificador(idEventoOperativo, idControl, idEmpresa)
        End Function

        ''' <summary>
        ''' Pass-through that looks up controls by description for an event within a company.
        ''' </summary>
        Public Function BuscarDatosControlPorDescripcionParaRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal descripcionControl As String) As DsEventoControl
            Dim daoEventoControles As Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoControl), Com.Alvozo.AccesoDatos.RERO.IDaoEventoControl)
            Return daoEventoControles.ConsultarControlesParaReroSegunDescripcion(idEventoOperativo, idEmpresa, descripcionControl)
        End Function

        ''' <summary>
        ''' Pass-through that returns the vulnerabilities already linked to the event.
        ''' </summary>
        Public Function ConsultarVulnerabilidadesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoVulnerabilidad
            Dim daoEventoVulnerabilidad As Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoVulnerabilidad), Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad)

            Return daoEventoVulnerabilidad.ConsultarVulnerabilidadesRelacionadosConEvento(idEventoOperativo)
        End Function

        ''' <summary>
        ''' Returns the vulnerabilities related to the threat and study. Each one also linked to the
        ''' event gets that link's idEventoVulnerabilidad. The lists are matched by idVulnerabilidad
        ''' in a nested loop. Example: the threat list holds vulnerabilities 4 and 6, and the event
        ''' has link 30 for vulnerability 6. Row 6 gets 30, and row 4 keeps the value the
        ''' data-access call returned.
        ''' </summary>
        Public Function ConsultarVulnerabilidadesRelacionadasConAmenazaAndEvento(ByVal idAmenaza As Integer,
                                                                                 ByVal idEstudio As Integer,
                                                                                 ByVal idEventoOperativo As Integer) _
            As DsEventoVulnerabilidad

            Dim daoEventoVulnerabilidad As Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad = _
                CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoVulnerabilidad), _
                      Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad)

            ' The event's current links are the source of the idEventoVulnerabilidad values.
            Dim dsEventoVulnerabilidades As DsEventoVulnerabilidad = _
                daoEventoVulnerabilidad.ConsultarVulnerabilidadesRelacionadosConEvento(idEventoOperativo)

            ' This list is the one returned, after its rows are changed in place.
            Dim dsEventoVulnerabilidades2 As DsEventoVulnerabilidad = _
                daoEventoVulnerabilidad.ConsultarVulnerabilidadesRelacionadasConAmenaza(idAmenaza, _
                                                                                        idEstudio, _
                                                                                        idEventoOperativo)

            ' Every pair of rows is compared. If the event list holds the same idVulnerabilidad
            ' twice, the later row's id wins.
            For Each dr As DsEventoVulnerabilidad.TblEventoVulnerabilidadRow In dsEventoVulnerabilidades2.TblEventoVulnerabilidad
                For Each dr2 As DsEventoVulnerabilidad.TblEventoVulnerabilidadRow In dsEventoVulnerabilidades.TblEventoVulnerabilidad
                    If dr2.idVulnerabilidad = dr.idVulnerabilidad Then
                        dr.idEventoVulnerabilidad = dr2.idEventoVulnerabilidad
                    End If
                Next
            Next

            ' Only the threat-related dataset is returned; the event dataset is used just for the
            ' lookup.
            Return dsEventoVulnerabilidades2
        End Function

        ''' <summary>
        ''' Pass-through that looks up a vulnerability by id for an event within a company.
        ''' </summary>
        Public Function ConsultarDatosVulnerabilidadPorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idVulnerabilidad As Integer, ByVal idEmpresa As Integer) As DsEventoVulnerabilidad
            Dim daoEventoVulnerabilidad As Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoVulnerabilidad), Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad)
            Return daoEventoVulnerabilidad.ConsultarDatosVulnerabilidadPorIdentificadorParaRero(idEventoOperativo, idVulnerabilidad, idEmpresa)
        End Function

        ''' <summary>
        ''' Pass-through that looks up a vulnerability by description for an event within a company.
        ''' </summary>
        Public Function ConsultarDatosVulnerabilidadPorDescripcionParaRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal descripcionVulnerabilidad As String) As DsEventoVulnerabilidad
            Dim daoEventoVulnerabilidad As Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoVulnerabilidad), Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad)
            Return daoEventoVulnerabilidad.ConsultarDatosVulnerabilidadPorDescripcionParaRero(idEventoOperativo, idEmpresa, descripcionVulnerabilidad)
        End Function

        ''' <summary>
        ''' Synchronises the event's vulnerability links with seleccionVulnerabilidad in the same
        ''' way controls are synchronised, but with no threat link and no compliance update. There
        ''' is no early return, so an empty table opens a transaction, writes nothing and commits.
        ''' </summary>
        Public Sub GuardarRelacionVulnerabilidadesEvento(ByVal vulnerabilidades As DsEventoVulnerabilidad)
            Dim daoEventoVulnerabilidad As Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoVulnerabilidad), Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad)

            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Com.Alvozo.AccesoDatos.IDataBase)
            Try
                db.BeginTran()

                For Each eventoVulnerabilidadRow As DsEventoVulnerabilidad.TblEventoVulnerabilidadRow In vulnerabilidades.TblEventoVulnerabilidad
                    Dim idEventoOperativo As Integer = eventoVulnerabilidadRow.idEventoOperativo
                    Dim idVulnerabilidad As Integer = eventoVulnerabilidadRow.idVulnerabilidad
                    ' CInt of the existence result, read on db: above zero means the link is
                    ' stored. A stored and unselected link is deleted, and an unselected link that
                    ' is not stored is left alone.
                    Dim resultado As Integer = CInt(daoEventoVulnerabilidad.ConsultarExistenciaRelacionEventoVulnerabilidad(idEventoOperativo, idVulnerabilidad, db))
                    If resultado > 0 Then
                        If eventoVulnerabilidadRow.seleccionVulnerabilidad = False Then
                            daoEventoVulnerabilidad.EliminarRelacionEventoVulnerabilidad(idEventoOperativo, idVulnerabilidad, db)
                        End If
                    Else
                        ' Only a checked vulnerability without a stored link is inserted, so
                        ' checked rows that are already stored cause no write.
                        If eventoVulnerabilidadRow.seleccionVulnerabilidad = True Then
                            daoEventoVulnerabilidad.InsertarRelacionEventoVulnerabilidad(idEventoOperativo, idVulnerabilidad, db)
                        End If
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
        ''' Creates or updates a vulnerability and links it to an event. Description and code are
        ''' checked against the same company with the different-id rule before any transaction.
        ''' Unlike the threat and control saves, the code lookup runs whatever codigo holds.
        ''' </summary>
        Public Sub GuardarVulnerabilidadRero(ByVal vulnerabilidad As DsVulnerabilidad)
            Dim daoAnalisisVulnerabilidad As Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoVulnerabilidad = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoVulnerabilidad), Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoVulnerabilidad)
            Dim daoEventoVulnerabilidad As Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEventoVulnerabilidad), Com.Alvozo.AccesoDatos.RERO.IDaoEventoVulnerabilidad)

            ' Only row 0 of vulnerabilidad.TblVulnerabilidad is read here and below.
            Dim dsExisteVulnerabilidad As DsVulnerabilidad = daoAnalisisVulnerabilidad.ConsultarVulnerabilidadPoridEmpresaAnddescripcionVulnerabilidadValidarNombre(vulnerabilidad.TblVulnerabilidad(0).idEmpresa, vulnerabilidad.TblVulnerabilidad(0).descripcionVulnerabilidad)


            If dsExisteVulnerabilidad.TblVulnerabilidad.Count > 0 Then

                ' A first match with another id means the description is already taken in this
                ' company.
                If dsExisteVulnerabilidad.TblVulnerabilidad(0).idVulnerabilidad <> vulnerabilidad.TblVulnerabilidad(0).idVulnerabilidad Then
                    Dim control As New ExceptionLogicaNegocio
                    Dim Er As New ErrorLogicaNegocio
                    Er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorVulnerabilidadRepetida, vulnerabilidad.TblVulnerabilidad(0).descripcionVulnerabilidad)
                    control.agregarError(Er)
                    Throw control
                End If

            End If


            ' The lookup result replaces the earlier dataset in the same variable. The description
            ' match is no longer needed once it has passed.
            dsExisteVulnerabilidad = daoAnalisisVulnerabilidad.ConsultarVulnerabilidadPoridEmpresaAndcodigo(vulnerabilidad.TblVulnerabilidad(0).idEmpresa, vulnerabilidad.TblVulnerabilidad(0).codigo)
            If dsExisteVulnerabilidad.TblVulnerabilidad.Count > 0 Then

                If dsExisteVulnerabilidad.TblVulnerabilidad(0).idVulnerabilidad <> vulnerabilidad.TblVulnerabilidad(0).idVulnerabilidad Then
                    Dim control As New ExceptionLogicaNegocio
                    Dim Er As New ErrorLogicaNegocio
                    Er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCodigoVulnerabilidadRepetido, vulnerabilidad.TblVulnerabilidad(0).codigo)
                    control.agregarError(Er)
                    Throw control
                End If

            End If


            ' db is obtained only after both checks pass, so a rejected vulnerability opens no
            ' transaction.
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Com.Alvozo.AccesoDatos.IDataBase)
            Try
                db.BeginTran()

                ' GuardarVulnerabilidad returns the id used for the event link.
                Dim idVulnerabilidad As Integer = daoAnalisisVulnerabilidad.GuardarVulnerabilidad(vulnerabilidad, db)

                Dim idEventoOperativo As Integer = vulnerabilidad.TblVulnerabilidad(0).idEventoOperativo
                ' The event link is inserted without an existence check, in the same transaction
                ' as the save.
                daoEventoVulnerabilidad.InsertarRelacionEventoVulnerabilidad(idEventoOperativo, idVulnerabilidad, db)

                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Pass-through that filters threats by risk category, event and company.
        ''' </summary>
        Public Function ConsultarAmenazasPorRelacionConCategoriaRiesgoAndEvento(ByVal idCategoriaRiesgo As Integer, ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo
            Dim daoAnalisisEventoOperativo As Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAnalisisEventoOperativo), Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo)

            Return daoAnalisisEventoOperativo.ConsultarAmenazasPorRelacionConCategoriaRiesgoAndEvento(idCategoriaRiesgo, idEventoOperativo, idEmpresa)
        End Function

        ''' <summary>
        ''' Pass-through that lists the events tied to a threat within a company and risk category.
        ''' </summary>
        Public Function ConsultarEventosOperativosPorAmenaza(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idAmenaza As Integer) As DsAnalisisEventoOperativo
            Dim daoAnalisisEventoOperativo As Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAnalisisEventoOperativo), Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo)

            Return daoAnalisisEventoOperativo.ConsultarEventosOperativosPorAmenaza(idEmpresa, idCategoriaRiesgo, idAmenaza)
        End Function

        ''' <summary>
        ''' Pass-through that returns a company's event and process data as a DsEventoOperativo.
        ''' </summary>
        Public Function ConsultarProcesosRelacionadaConEventoPorEmpresa(ByVal idEmpresa As Integer) As DsEventoOperativo
            Dim daoAnalisisEventoOperativo As Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAnalisisEventoOperativo), Com.Alvozo.AccesoDatos.RERO.IDaoAnalisisEventoOperativo)

            Return daoAnalisisEventoOperativo.ConsultarProcesosRelacionadaConEventoPorEmpresa(idEmpresa)
        End Function
    End Class
End Namespace
