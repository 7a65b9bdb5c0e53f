' Holds the business logic for the scenarios of a risk study. It reads scenario, threat and audit
' data through DAOs obtained from LocalizadorAccesoDatos, marks rows for display, and moves the
' study's workflow states in the state machine for the "MetodologiaSistemaGestionDeRiesgos"
' process. One shared instance serves all callers and keeps no data between calls, since each
' query or update method fetches its DAOs and IDataBase afresh. GuardarOpinionDiseñador, the two
' profile updates, the objective cleanup and the scenario-state reset each open a transaction on
' that IDataBase and pass it to every DAO and state-machine call. On any exception they roll back
' and rethrow, and they close the connection in Finally. The two profile updates commit their
' per-scenario changes first and only then call the matching Protected method, which copies the
' results into the monitoring or audit history.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao

Namespace GestorSGR
''' <summary>
''' The constructor is private, so callers reach the methods only through getInstance. The class
''' holds no other state, so the shared instance carries nothing from one call to the next.
''' </summary>
Public Class GestorEstudioEscenario
    ''' <summary>
    ''' This is Nothing until the first getInstance call creates the object.
    ''' </summary>
    Private Shared instance As GestorEstudioEscenario = Nothing

    Private Sub New()

    End Sub

    ''' <summary>
    ''' Creates the instance on the first call and returns that same object on every later call.
    ''' </summary>
    Public Shared Function getInstance() As GestorEstudioEscenario
        If (IsNothing(instance)) Then
            instance = New GestorEstudioEscenario()
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Passes the call through to the DAO, with the scenario id first and the study id second, in
    ''' the order the DAO takes them.
    ''' </summary>
    Public Function ConsultarEstudioEscenarioPoridEscenarioAndidEstudio(ByVal idEscenario As Integer, ByVal idEstudio As Integer) As DsEstudioEscenario
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)

        Return daoEstudioEscenario.ConsultarEstudioEscenarioPoridEscenarioAndidEstudio(idEscenario, idEstudio)
    End Function

    ''' <summary>
    ''' Returns the scenarios of a study filtered by scenario type and company. It reads them
    ''' through the characterisation DAO rather than the study-scenario DAO, but the result still
    ''' comes back in a DsEstudioEscenario.
    ''' </summary>
    Public Function ConsultarEscenariosProceso(ByVal IdEstudio As Integer, ByVal IdTipoEscenario As Integer, ByVal IdEmpresa As Integer) As DsEstudioEscenario
        Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)

        Return daoCaracterizacion.ConsultarEscenarioPoridEstudio(IdEstudio, IdTipoEscenario, IdEmpresa)
    End Function

    ''' <summary>
    ''' Uses the same characterisation DAO as above but calls its type-and-company query, with the
    ''' study id passed last. The arguments are forwarded in the order they are received.
    ''' </summary>
    Public Function ConsultarEscenariosEstudios(ByVal idTipoEscenario As Integer, ByVal idEmpresa As Integer, ByVal idEstudio As Integer) As DsEstudioEscenario
        Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)

        Return daoCaracterizacion.ConsultarEscenarioPorTipoEscenarioAndEmpresa(idTipoEscenario, idEmpresa, idEstudio)
    End Function

    ''' <summary>
    ''' Loads the study's scenarios and flags each one already linked to at least one study
    ''' objective, so a caller can show which scenarios are selected.
    ''' </summary>
    Public Function ConsultarEscenariosPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioEscenario
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
        Dim daoEscenarioObjetivoEstudio As IDaoEscenarioObjetivoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)

        Dim dataSetEstudioEscenario As DsEstudioEscenario = daoEstudioEscenario.ConsultarEscenariosPorIdEstudio(idEstudio)

        Dim row As DsEstudioEscenario.TblEstudioEscenarioRow
        Dim idEstudioEscenario As Integer
        For Each row In dataSetEstudioEscenario.TblEstudioEscenario.Rows
            idEstudioEscenario = row.idEstudioEscenario
            Dim count As Integer
            ' Runs one count query per scenario row, and a nonzero count means the scenario
            ' appears in the scenario-objective table. Example: three rows with counts 0, 2, 0
            ' leave only the second row flagged.
            count = daoEscenarioObjetivoEstudio.ContarEstudioEscenarioEnEscenarioObjetivoEstudio(row.idEstudioEscenario)
            If count <> 0 Then
                ' The flag is only ever set to True, so rows with a zero count keep whatever value
                ' the DAO loaded. The change is made in the in-memory DataSet and is not written
                ' back.
                row.seleccionado = True
            End If
        Next

        Return dataSetEstudioEscenario
    End Function

    ''' <summary>
    ''' Returns the threats of one study scenario. When actualizarEstado is True it first reopens
    ''' and recloses the Escenario and ReportesRiesgoInherente menu states, unless the study's
    ''' finished states already lie beyond both menus.
    ''' </summary>
    Public Function ConsultarAmenazasPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)


        Dim dataSetEstudioEscenario As DsEstudioEscenario = daoEstudioEscenario.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)

        ' The study id is taken from the first row of the scenario lookup. If no row exists for
        ' idEstudioEscenario, the indexer throws before any state is touched.
        Dim idEstudio As Object = dataSetEstudioEscenario.TblEstudioEscenario(0).idEstudio

        If actualizarEstado Then
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try

                Dim daoProceso As Dao.DaoProceso = New Dao.DaoProceso()

                ' Fetches the menu ids for the two screens whose states may be reset; they are
                ' compared as numbers below to find which menu comes later.
                Dim idMenuEscenario As Integer = daoProceso.ObtenerMenu("Escenario")
                Dim idMenuReportesRiesgoInherente As Integer = daoProceso.ObtenerMenu("ReportesRiesgoInherente")
                Dim idUltimoEstadoMenuConsiderado As Integer
                ' Asks for the last finished state using the larger of the two menu ids. Example:
                ' with 5 for Escenario and 9 for ReportesRiesgoInherente the query uses 9, and
                ' with 9 and 5 it also uses 9.
                If (idMenuEscenario > idMenuReportesRiesgoInherente) Then
                    idUltimoEstadoMenuConsiderado = daoProceso.UltimoEstadoTerminado(CInt(idEstudio), "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.TerminoEstado, idMenuEscenario)
                Else
                    idUltimoEstadoMenuConsiderado = daoProceso.UltimoEstadoTerminado(CInt(idEstudio), "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.TerminoEstado, idMenuReportesRiesgoInherente)
                End If

                ' The reset runs unless the last finished state is past both menus. Example: with
                ' menus 5 and 9, a last finished state of 7 is not greater than 9, so the states
                ' are reset, while 12 exceeds both and skips the reset. VB's And evaluates both
                ' comparisons here.
                If Not (idUltimoEstadoMenuConsiderado > idMenuEscenario And idUltimoEstadoMenuConsiderado > idMenuReportesRiesgoInherente) Then
                    ' The transaction starts only inside this If. When the reset is skipped, no
                    ' transaction is open and only the Close in Finally runs.
                    dataBase.BeginTran()

                    'Reseteo del flujo: los estados dependientes de los que actualizo deben ser dados de baja antes de actualizar
                    'el estado del menú
                    Com.Alvozo.Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ReportesRiesgoInherente", (Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.EnEjecucion), dataBase)
                    Com.Alvozo.Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "Escenario", (Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.EnEjecucion), dataBase)
                    Com.Alvozo.Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "Escenario", (Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.TerminoEstado), dataBase)
                    ' ReportesRiesgoInherente moves to EnEjecucion first and to TerminoEstado
                    ' last, wrapping the two Escenario changes. All four calls share the
                    ' transaction and commit together.
                    Com.Alvozo.Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ReportesRiesgoInherente", (Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.TerminoEstado), dataBase)
                    dataBase.CommitTran()
                End If
            Catch ex As Exception
                ' Undoes any of the four state changes already made, then rethrows the same
                ' exception to the caller.
                dataBase.RollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try
        End If

        ' This query runs whether or not the states were updated. It also runs after the
        ' connection above has been closed and does not use that IDataBase.
        Dim dataSet As DsEstudioAmenaza = daoEstudioEscenario.ConsultarAmenazasPorIdEstudioEscenario(idEstudioEscenario)


        Return dataSet
    End Function

    ''' <summary>
    ''' Forwards the threat query, narrowed by probability and impact values, unchanged to the
    ''' study-scenario DAO.
    ''' </summary>
    Public Function ConsultarAmenazasPorIdEstudioEscenarioAndValorProbabilidadAndValorImpacto(ByVal idEstudioEscenario As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)

        Dim dataSet As DsEstudioAmenaza = daoEstudioEscenario.ConsultarAmenazasPorIdEstudioEscenarioAndValorProbabilidadAndValorImpacto(idEstudioEscenario, valorProbabilidad, valorImpacto)

        Return dataSet
    End Function

    ''' <summary>
    ''' Single-scenario lookup; the same DAO call also supplies the study id in
    ''' ConsultarAmenazasPorIdEstudioEscenario.
    ''' </summary>
    Public Function ConsultarEstudioEscenarioPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioEscenario
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)

        Return daoEstudioEscenario.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)
    End Function

    ''' <summary>
    ''' Passes through to the study-threat-scenario DAO to return one scenario's threats together
    ''' with their selection.
    ''' </summary>
    Public Function ConsultarPEyRRDeAmenazasPorEscenarioConSeleccion(ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario
        Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)

        Return daoEstudioAmenazaEscenario.ConsultarPEyRRDeAmenazasPorEscenarioConSeleccion(idEstudioEscenario)
    End Function

    ''' <summary>
    ''' Stores the designer's opinion from the given DataSet. Then, inside a transaction, it marks
    ''' the study as not finished and sets VerSituacionActual to EnEjecucion. The study id is read
    ''' from the first row of TblEstudioEscenario, so the DataSet must hold at least one row.
    ''' </summary>
    Public Sub GuardarOpinionDiseñador(ByVal estudioEscenario As DsEstudioEscenario)
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
        Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The opinion is saved before BeginTran and without the dataBase argument, so the rollback
        ' below covers only the two changes inside the Try.
        daoEstudioEscenario.GuardarOpinionDiseñador(estudioEscenario)

        Try
            dataBase.BeginTran()

            ' Both calls read idEstudio from the first row and share the transaction, so either
            ' both changes commit or neither does.
            daoEstudio.ActualizarEstudioTerminado(estudioEscenario.TblEstudioEscenario(0).idEstudio, False, dataBase)
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(estudioEscenario.TblEstudioEscenario(0).idEstudio, "MetodologiaSistemaGestionDeRiesgos", "VerSituacionActual", (Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.EnEjecucion), dataBase)

            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the company of a study from the first row returned by the DAO, so the query must
    ''' return a row or the indexer throws. The Integer is returned boxed as Object and converted
    ''' back by the callers.
    ''' </summary>
    Private Function ObteneridEmpresaEmpresaPorIdEstudio(ByVal idEstudio As Integer) As Object
        Dim daoEmpresa As AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEmpresa)

        Dim dataSet As DsEmpresa = daoEmpresa.ObtenerNombreMetodoPorIdEstudio(idEstudio)

        Dim idEmpresa As Integer = dataSet.tblEmpresa(0).idEmpresa

        Return idEmpresa
    End Function

    ''' <summary>
    ''' For each scenario in the study's current monitoring, recomputes the existing-protection and
    ''' residual-risk percentages and the company's protection level. It saves them in one
    ''' transaction and returns the rows it wrote, then copies the results into the monitoring
    ''' history.
    ''' </summary>
    Public Function ActualizarPerfilRiesgoMonitoreoPorEscenario(ByVal idEstudio As Integer) As DsEstudioEscenario
        Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim dataSet As DsEstudioEscenario = New DsEstudioEscenario()
        Dim datasetO As DsEstudioEscenario
        Dim count As Integer = 0

        ' The company is looked up before the transaction starts, because every row needs it to
        ' map the generic protection level to the company-specific one.
        Dim idEmpresa As Integer = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)

        Try

            dataBase.BeginTran()

            Dim dataSetEstudioEscenario As DsEstudioEscenario = daoEstudioEscenario.ConsultarDatosDeEscenariosDeMonitoreoActual(idEstudio)
            Dim dataSetProteccionRiesgo As DsProteccionRiesgo

            For Each row As DsEstudioEscenario.TblEstudioEscenarioRow In dataSetEstudioEscenario.TblEstudioEscenario

                Dim idEstudioEscenario As Integer = row.idEstudioEscenario

                ' Fetches the per-scenario percentages. Only porcentajePE from the first row is
                ' used, and the residual figure is derived from it below.
                datasetO = daoEstudioEscenario.ConsultarPorcentajesProteccionExistenteAndRiesgoResidualMonitoreoPorEscenario(idEstudioEscenario)

                Dim porcentajePE As Decimal = datasetO.TblEstudioEscenario(0).porcentajePE

                ' Maps the percentage to a protection level and protection id, taking the first
                ' row of the result. The Decimal is converted to Double for this DAO call.
                dataSetProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarDatosPorPorcentajePE(Convert.ToDouble(porcentajePE), dataBase)

                Dim idNivelProtExistente As Integer = dataSetProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idNivel
                Dim idProteccion As Integer = dataSetProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccion

                ' This second lookup translates the level and protection for this company into
                ' idProteccionEmpresa, which is the value stored on the scenario.
                Dim dataSetProteccionPE As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarSignificadoPEAndRR(idNivelProtExistente, idProteccion, idEmpresa, dataBase)

                Dim idProteccionEmpresa As Integer = dataSetProteccionPE.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa
                ' Residual risk is the complement of existing protection. Example: porcentajePE
                ' 72.5 gives porcentajeRR 27.5, and porcentajePE 100 gives 0.
                Dim porcentajeRR As Decimal = 100 - porcentajePE

                'Inserta la Proteccion existente

                dataSet.TblEstudioEscenario.AddTblEstudioEscenarioRow(dataSet.TblEstudioEscenario.NewTblEstudioEscenarioRow())

                ' count equals the number of rows added before this one, so index count addresses
                ' the row just appended. Example: on the third scenario count is 2 and the table
                ' holds three rows.
                dataSet.TblEstudioEscenario(count).idEstudioEscenario = idEstudioEscenario
                dataSet.TblEstudioEscenario(count).idProteccionEmpresa = idProteccionEmpresa
                dataSet.TblEstudioEscenario(count).porcentajePE = porcentajePE
                dataSet.TblEstudioEscenario(count).porcentajeRR = porcentajeRR

                ' Each update runs inside the shared transaction, so a failure on any scenario
                ' also rolls back the updates of all previous scenarios.
                daoEstudioEscenario.ActualizarPerfilRiesgoMonitoreoPorEscenario(dataSet.TblEstudioEscenario(count), dataBase)
                count = count + 1
            Next

            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try

        'Actualiza el perfil de riesgos de monitoreo por escenario
        ActualizarDatosDeEscenarioDeMonitoreoActual(idEstudio)

        ' The history copy above runs after the commit and Close, outside this transaction. An
        ' exception there therefore leaves the committed profile in place and never reaches this
        ' Return.
        Return dataSet
    End Function

    ''' <summary>
    ''' Copies each current-monitoring scenario that has a company protection into the
    ''' monitoring-plan history. It inserts a record when none exists for that scenario and plan and
    ''' updates the record otherwise.
    ''' </summary>
    Protected Sub ActualizarDatosDeEscenarioDeMonitoreoActual(ByVal idEstudio As Integer)
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
        Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim dataSet As DsEstudioEscenario = New DsEstudioEscenario()

        ' The dataBase is passed to these reads and to the writes below, but this method begins no
        ' transaction on it.
        Dim dataSetEstudio As DsEstudio = daoEstudio.ConsultarDatosPoridEstudio(idEstudio, dataBase)
        ' The plan id is the study's idMonitoreoActual from the first study row, and it is stamped
        ' on every history record.
        Dim idPlanMonitoreo As Integer = dataSetEstudio.TblEstudio(0).idMonitoreoActual

        Dim datasetEstudioEscenario As DsEstudioEscenario = daoEstudioEscenario.ConsultarDatosDeEscenariosDeMonitoreoActual(idEstudio)
        Dim dataSetEstudioEscenarioMonitoreo As DsEstudioEscenario

        Dim idEstudioEscenarioN As Integer

        For Each row As DsEstudioEscenario.TblEstudioEscenarioRow In datasetEstudioEscenario.TblEstudioEscenario

            ' Rows whose idProteccionEmpresaMonitoreo is 0 are skipped and get no history record.
            If Not row.idProteccionEmpresaMonitoreo = 0 Then
                'Inserta la Proteccion existente

                dataSet.TblEstudioEscenario.AddTblEstudioEscenarioRow(dataSet.TblEstudioEscenario.NewTblEstudioEscenarioRow())
                idEstudioEscenarioN = row.idEstudioEscenario
                ' Values are always written to the first row of the scratch table, so each DAO
                ' call below receives that row filled with the current scenario's data. The rows
                ' appended after it stay empty.
                dataSet.TblEstudioEscenario(0).idEstudioEscenario = idEstudioEscenarioN
                dataSet.TblEstudioEscenario(0).idProteccionEmpresaMonitoreo = row.idProteccionEmpresaMonitoreo
                dataSet.TblEstudioEscenario(0).proteccionExistenteMonitoreo = row.proteccionExistenteMonitoreo
                dataSet.TblEstudioEscenario(0).riesgoResidualMonitoreo = row.riesgoResidualMonitoreo
                dataSet.TblEstudioEscenario(0).idMonitoreo = idPlanMonitoreo

                dataSetEstudioEscenarioMonitoreo = daoEstudioEscenario.ConsultarEscenarioEnEstudioEscenarioMonitoreo(idEstudioEscenarioN, idPlanMonitoreo, dataBase)
                ' Insert-or-update: an empty result means this scenario has no record for this
                ' plan yet. Example: on the first run for a plan the query returns 0 rows and the
                ' record is inserted, while a rerun finds the record and updates it.
                If dataSetEstudioEscenarioMonitoreo.TblEstudioEscenario.Count = 0 Then
                    daoEstudioEscenario.InsertarDatosDePeYRrPorMonitoreo(dataSet.TblEstudioEscenario(0), dataBase)
                Else
                    daoEstudioEscenario.ActualizarDatosDePeYRrPorMonitoreo(dataSet.TblEstudioEscenario(0), dataBase)
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Re-evaluates the threats of each scenario that has selected threats. A scenario is flagged
    ''' terminado when every one of its threats has an existing protection counted, or when it has
    ''' no threats left. With actualizarEstado, it then sets the
    ''' EvaluarProteccionOfrecidaPorControles state according to whether all scenarios are complete.
    ''' </summary>
    Public Function ConsultarEscenariosDeEstudioParaEvaluacionProteccionOfrecida(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioEscenario
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
        Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim estadoEscenarioString As String
        Dim contadorEscenarioTerminados As Integer
        Dim escenariosQueTienenAmenazas As DsEstudioEscenario = ConsultarEscenariosQueTienenAmenazasSeleccionadas(idEstudio)
        Dim cantidadEscenarios As Integer = escenariosQueTienenAmenazas.TblEstudioEscenario.Count
        Dim contadorEscenarioConProteccionesOfrecidas As Integer = 0
        contadorEscenarioTerminados = 0
        For Each row As DsEstudioEscenario.TblEstudioEscenarioRow In escenariosQueTienenAmenazas.TblEstudioEscenario.Rows
            Dim idEstudioEscenario As Integer = row.idEstudioEscenario

            ' Re-evaluation runs before the threats are read, so the query and counts that follow
            ' see its results.
            daoEstudioAmenazaEscenario.RevaluarAmenaza(idEstudio, idEstudioEscenario)

            Dim contEscenarioAmenazaConProteccionOfrecida As Integer = 0
            Dim datasetAmenazaEscenario As DsEstudioAmenazaEscenario = daoEstudioAmenazaEscenario.ConsultarAmenazasPorEscenarioConSeleccionPorIdEstudioEscenario(idEstudioEscenario)
            Dim cont As Integer = 0
            For Each rowAmenaza As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In datasetAmenazaEscenario.TblEstudioAmenazaEscenario.Rows

                Dim existeProteccionOfrecida As Integer
                Dim idEstudioAmenaza As Integer

                ' cont advances with each rowAmenaza, so indexing by cont reads the same row as
                ' the loop variable.
                idEstudioAmenaza = datasetAmenazaEscenario.TblEstudioAmenazaEscenario(cont).idEstudioAmenaza
                ' A nonzero count means the threat has existing protection recorded for this
                ' scenario.
                existeProteccionOfrecida = daoEstudioAmenazaEscenario.ContarProteccionExistenteEnEstudioAmenazaEscenario(idEstudioAmenaza, idEstudioEscenario)
                If Not existeProteccionOfrecida = 0 Then
                    contEscenarioAmenazaConProteccionOfrecida = contEscenarioAmenazaConProteccionOfrecida + 1
                Else
                    contEscenarioAmenazaConProteccionOfrecida = contEscenarioAmenazaConProteccionOfrecida
                End If
                cont = cont + 1
            Next

            Dim contadorAmenazasReferentesAEscenario As Integer = datasetAmenazaEscenario.TblEstudioAmenazaEscenario.Count
            ' A scenario is complete when all its threats are protected. Example: 3 threats with 3
            ' protected sets terminado True and adds one to the complete count, while 3 with 2
            ' protected sets False. A scenario whose re-evaluated threat list is empty counts as
            ' complete.
            If contadorAmenazasReferentesAEscenario <> 0 Then
                If contEscenarioAmenazaConProteccionOfrecida = contadorAmenazasReferentesAEscenario Then
                    estadoEscenarioString = True
                    contadorEscenarioConProteccionesOfrecidas = contadorEscenarioConProteccionesOfrecidas + 1
                Else
                    estadoEscenarioString = False
                    contadorEscenarioConProteccionesOfrecidas = contadorEscenarioConProteccionesOfrecidas
                End If
            Else
                estadoEscenarioString = True
                contadorEscenarioConProteccionesOfrecidas = contadorEscenarioConProteccionesOfrecidas + 1
            End If

            ' The flag is set only on the returned in-memory row and is not saved.
            row.terminado = estadoEscenarioString
            contadorEscenarioTerminados = contadorEscenarioTerminados + 1
        Next
        Dim escenariosTerminados As Boolean = False

        If actualizarEstado Then

            ' The comparison uses the number of scenarios that had selected threats before
            ' re-evaluation. When there are no such scenarios, both values are 0 and the step
            ' counts as finished.
            If contadorEscenarioConProteccionesOfrecidas = cantidadEscenarios Then
                escenariosTerminados = True
            End If


            If escenariosTerminados Then
                ' When the step is finished, the state goes to EnEjecucion and then TerminoEstado;
                ' otherwise it stays at EnEjecucion. These calls receive the dataBase without any
                ' transaction begun in this method.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EvaluarProteccionOfrecidaPorControles", ((Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.EnEjecucion)), dataBase)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EvaluarProteccionOfrecidaPorControles", ((Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.TerminoEstado)), dataBase)
            Else
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EvaluarProteccionOfrecidaPorControles", ((Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.EnEjecucion)), dataBase)
            End If

        End If

        Return escenariosQueTienenAmenazas
    End Function

    ''' <summary>
    ''' Passes through to return the scenarios tied to the study's current monitoring, which is the
    ''' same query the monitoring update methods iterate.
    ''' </summary>
    Public Function ConsultarEscenariosAsociadosAAreasDeMonitoreoActualPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioEscenario

        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)

        Dim dataSet As DsEstudioEscenario = daoEstudioEscenario.ConsultarDatosDeEscenariosDeMonitoreoActual(idEstudio)

        Return dataSet

    End Function

    ''' <summary>
    ''' Lists the study's scenarios past stage three and labels each as finished or in study,
    ''' depending on whether it has a designer opinion. With actualizarEstado, it also moves the
    ''' IngresarOpinionDelDisenador state.
    ''' </summary>
    Public Function ConsultarEscenariosOpinionDiseñadorPorIdEstudio(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioEscenario
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)

        Dim dataSet As DsEstudioEscenario = daoEstudioEscenario.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)
        Dim count As Integer = dataSet.TblEstudioEscenario.Count
        Dim quan As Integer = 0

        For Each row As DsEstudioEscenario.TblEstudioEscenarioRow In dataSet.TblEstudioEscenario.Rows
            ' A single space in opiniondisenador is treated as no opinion, and any other value
            ' marks the scenario as selected and finished.
            If Not row.opiniondisenador = " " Then

                row.seleccionado = True

                ' The label reads idEscenario - descripcionEscenario - status text, with the
                ' status taken from the lblTerminado or lblEnEstudio resource.
                row.estado_descripcionEscenario = row.idEscenario & " - " & row.descripcionEscenario & " - " & String.Format(My.Resources.DescripcionErrores.lblTerminado)
                quan = quan + 1
            Else
                row.estado_descripcionEscenario = row.idEscenario & " - " & row.descripcionEscenario & " - " & String.Format(My.Resources.DescripcionErrores.lblEnEstudio)
            End If
        Next

        If actualizarEstado Then

            ' Two independent checks follow: any opinion sets the menu to EnEjecucion, and all
            ' opinions set it to TerminoEstado. Example: 4 scenarios with 2 opinions runs only the
            ' first check, while 4 with 4 runs both and ends in TerminoEstado. With 0 scenarios,
            ' the first check is skipped but quan = count holds, so the second runs.
            If quan > 0 Then
                Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                Try
                    Dim daoProceso As Dao.DaoProceso = New Dao.DaoProceso()

                    Dim idMenuOpinion As Integer = daoProceso.ObtenerMenu("IngresarOpinionDelDisenador")

                    Dim idUltimoEstadoTerminadoMenu As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.TerminoEstado, idMenuOpinion)

                    ' The state changes only if the last finished state is not past this menu, so
                    ' a study already further along keeps its later states.
                    If idUltimoEstadoTerminadoMenu <= idMenuOpinion Then
                        Com.Alvozo.Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "IngresarOpinionDelDisenador", (Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.EnEjecucion), dataBase)
                    End If
                Catch ex As Exception
                    ' Rethrows after Finally closes the connection. No transaction is begun here,
                    ' so each state call works directly on the dataBase.
                    Throw ex
                Finally
                    dataBase.Close()
                End Try
            End If

            If quan = count Then
                Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                Try
                    Dim daoProceso As Dao.DaoProceso = New Dao.DaoProceso()

                    Dim idMenuOpinion As Integer = daoProceso.ObtenerMenu("IngresarOpinionDelDisenador")

                    Dim idUltimoEstadoTerminadoMenu As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.TerminoEstado, idMenuOpinion)

                    If idUltimoEstadoTerminadoMenu <= idMenuOpinion Then
                        ' Guarded by the same menu comparison as the EnEjecucion step above, on a
                        ' separately obtained IDataBase.
                        Com.Alvozo.Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "IngresarOpinionDelDisenador", (Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.TerminoEstado), dataBase)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    dataBase.Close()
                End Try
            End If


        End If
        Return dataSet
    End Function

    ''' <summary>
    ''' Passes through to the DAO query for scenarios past stage three; the opinion and objective
    ''' methods read that same DAO list directly.
    ''' </summary>
    Public Function ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioEscenario
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)

        Dim dataSet As DsEstudioEscenario = daoEstudioEscenario.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)

        Return dataSet
    End Function

    ''' <summary>
    ''' Builds a new DataSet holding only the study's scenarios that have at least one threat in the
    ''' selection query, copying five columns of each.
    ''' </summary>
    Public Function ConsultarEscenariosQueTienenAmenazasSeleccionadas(ByVal idEstudio As Integer) As DsEstudioEscenario
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
        Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim dataSet As DsEstudioEscenario = New DsEstudioEscenario()
        ' cont is not assigned before the loop, so it starts at the Integer default of 0 and
        ' tracks the index of the next row to fill.
        Dim cont As Integer
        Dim dataSetEstudioEscenario As DsEstudioEscenario = daoEstudioEscenario.ConsultarEscenariosPorIdEstudio(idEstudio)
        Dim dataSetEstudioAmenaza As DsEstudioAmenazaEscenario
        Dim idEstudioEscenario As Integer
        For Each row As DsEstudioEscenario.TblEstudioEscenarioRow In dataSetEstudioEscenario.TblEstudioEscenario.Rows
            idEstudioEscenario = row.idEstudioEscenario

            dataSetEstudioAmenaza = daoEstudioAmenazaEscenario.ConsultarAmenazasPorEscenarioConSeleccionPorIdEstudioEscenario(idEstudioEscenario)

            ' Example: scenarios A, B and C with 2, 0 and 1 selected threats produce two rows, A
            ' at index 0 and C at index 1.
            If dataSetEstudioAmenaza.TblEstudioAmenazaEscenario.Count > 0 Then
                dataSet.TblEstudioEscenario.AddTblEstudioEscenarioRow(dataSet.TblEstudioEscenario.NewTblEstudioEscenarioRow())
                dataSet.TblEstudioEscenario(cont).idEstudioEscenario = idEstudioEscenario
                dataSet.TblEstudioEscenario(cont).idEscenario = row.idEscenario
                dataSet.TblEstudioEscenario(cont).idEstudio = row.idEstudio
                dataSet.TblEstudioEscenario(cont).descripcionEscenario = row.descripcionEscenario
                dataSet.TblEstudioEscenario(cont).opiniondisenador = row.opiniondisenador
                cont = cont + 1
            End If
        Next


        Return dataSet
    End Function

    ''' <summary>
    ''' First removes, in cascade, the objective links of scenarios that no longer pass stage three.
    ''' It then returns the stage-three list with seleccionado set for those still linked to
    ''' objectives. The cleanup must run before the second loop so the counts there reflect the
    ''' deletions.
    ''' </summary>
    Public Function ConsultarEscenariosPorIdEstudioParaEstablecerRelacionConObjetivos(ByVal idEstudio As Integer) As DsEstudioEscenario
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
        Dim daoEscenarioObjetivoEstudio As IDaoEscenarioObjetivoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)

        Dim dataSetEstudioEscenario As DsEstudioEscenario = daoEstudioEscenario.ConsultarEscenariosPorIdEstudio(idEstudio)
        Dim dataSetEstudioEscenarioQuePasanEtapa As DsEstudioEscenario = daoEstudioEscenario.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)

        Dim gestor As GestorEstudio = GestorEstudio.getInstance()

        Dim existeEscenario As Integer = 0

        For Each row As DsEstudioEscenario.TblEstudioEscenarioRow In dataSetEstudioEscenario.TblEstudioEscenario.Rows
            Dim idEstudioEscenario As Integer = row.idEstudioEscenario

            'Busco los escenarios objetivos
            Dim dataSetEscenarioObjetivoEstudio As DsEscenarioObjetivoEstudio = daoEscenarioObjetivoEstudio.ConsultarObjetivosPorIdEstudioEscenario(row.idEstudioEscenario)
            ' Scenarios without objectives need no check and are skipped.
            If Not dataSetEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.Count = 0 Then
                'Busco si el escenario se encuentra en el dataSet escenariosQuePasanEtapa
                For Each rowEscenario As DsEstudioEscenario.TblEstudioEscenarioRow In dataSetEstudioEscenarioQuePasanEtapa.TblEstudioEscenario.Rows
                    ' This is a linear search of the stage-three list. existeEscenario becomes 1
                    ' when a match is found and the loop exits, or 0 when a row does not match.
                    If idEstudioEscenario = rowEscenario.idEstudioEscenario Then
                        existeEscenario = 1
                        Exit For
                    Else
                        existeEscenario = 0
                    End If
                Next

                'Si el escenario no se encuentra en el data set de los que pasan etapa los borro los objetivos en cascada
                If existeEscenario = 0 Then
                    ' Each scenario's deletions run in their own transaction, so a failure rolls
                    ' back only that scenario's links, and earlier scenarios stay deleted.
                    Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                    Try
                        dataBase.BeginTran()

                        For Each rowEscenarioObjetivo As DsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudioRow In dataSetEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.Rows
                            ' The cascade delete is delegated to GestorEstudio, keyed by table
                            ' name, key column and the key value as text.
                            gestor.EliminacionEnCascada("EscenarioObjetivoEstudio", "idEscenarioObjetivoEstudio", CStr(rowEscenarioObjetivo.idEscenarioObjetivoEstudio), dataBase)
                        Next

                        dataBase.CommitTran()
                    Catch ex As Exception
                        dataBase.RollbackTran()
                        Throw ex
                    Finally
                        dataBase.Close()
                    End Try

                End If
            End If
        Next

        For Each row As DsEstudioEscenario.TblEstudioEscenarioRow In dataSetEstudioEscenarioQuePasanEtapa.TblEstudioEscenario.Rows
            Dim idEstudioEscenario As Integer = row.idEstudioEscenario
            ' These counts are taken after the deletions above, and a nonzero count marks the
            ' scenario as selected in the returned DataSet.
            Dim count As Integer = daoEscenarioObjetivoEstudio.ContarEstudioEscenarioEnEscenarioObjetivoEstudio(row.idEstudioEscenario)

            If count <> 0 Then
                row.seleccionado = True
            End If

        Next

        Return dataSetEstudioEscenarioQuePasanEtapa
    End Function

    ''' <summary>
    ''' Does the same per-scenario computation as ActualizarPerfilRiesgoMonitoreoPorEscenario, but
    ''' over the scenarios of the current control-compliance audit and with the audit DAO methods.
    ''' Afterwards it records the results in the audit history for idPlanAuditoria.
    ''' </summary>
    Public Function ActualizarPerfilRiesgoAuditoriaCumplControlesPorEscenario(ByVal idPlanAuditoria As Integer, ByVal idEstudio As Integer) As DsEstudioEscenario
        Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim dataSet As DsEstudioEscenario = New DsEstudioEscenario()
        Dim datasetO As DsEstudioEscenario
        Dim count As Integer = 0

        Dim idEmpresa As Integer = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)

        Try

            dataBase.BeginTran()

            Dim dataSetEstudioEscenario As DsEstudioEscenario = daoEstudioEscenario.ConsultarDatosDeEscenariosDeAuditoriaCumplControlesActual(idEstudio)
            Dim dataSetProteccionRiesgo As DsProteccionRiesgo

            For Each row As DsEstudioEscenario.TblEstudioEscenarioRow In dataSetEstudioEscenario.TblEstudioEscenario

                Dim idEstudioEscenario As Integer = row.idEstudioEscenario

                datasetO = daoEstudioEscenario.ConsultarPorcentajesProteccionExistenteAndRiesgoResidualAuditoriaCumplControlesPorEscenario(idEstudioEscenario)

                Dim porcentajePE As Decimal = datasetO.TblEstudioEscenario(0).porcentajePE

                dataSetProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarDatosPorPorcentajePE(Convert.ToDouble(porcentajePE), dataBase)

                Dim idNivelProtExistente As Integer = dataSetProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idNivel
                Dim idProteccion As Integer = dataSetProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccion

                Dim dataSetProteccionPE As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarSignificadoPEAndRR(idNivelProtExistente, idProteccion, idEmpresa, dataBase)

                Dim idProteccionEmpresa As Integer = dataSetProteccionPE.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa
                ' Example: porcentajePE 40 gives porcentajeRR 60.
                Dim porcentajeRR As Decimal = 100 - porcentajePE

                'Inserta la Proteccion existente

                dataSet.TblEstudioEscenario.AddTblEstudioEscenarioRow(dataSet.TblEstudioEscenario.NewTblEstudioEscenarioRow())

                dataSet.TblEstudioEscenario(count).idEstudioEscenario = idEstudioEscenario
                dataSet.TblEstudioEscenario(count).idProteccionEmpresa = idProteccionEmpresa
                dataSet.TblEstudioEscenario(count).porcentajePE = porcentajePE
                dataSet.TblEstudioEscenario(count).porcentajeRR = porcentajeRR

                ' All updates share one transaction that is committed after the loop, and the
                ' history step runs only after that commit and Close.
                daoEstudioEscenario.ActualizarPerfilRiesgoAuditoriaCumplControlesPorEscenario(dataSet.TblEstudioEscenario(count), dataBase)
                count = count + 1
            Next

            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try

        'Actualiza el histórico de auditoría de cumplimiento de controles por escenario
        ActualizarDatosPEDeEscenarioParaAuditoriaCumplControlesHistorico(idPlanAuditoria, idEstudio)

        Return dataSet
    End Function

    ''' <summary>
    ''' Audit counterpart of ActualizarDatosDeEscenarioDeMonitoreoActual: idPlanAuditoria is stored
    ''' in idMonitoreo, and existence is checked against the audit history before inserting or
    ''' updating.
    ''' </summary>
    Protected Sub ActualizarDatosPEDeEscenarioParaAuditoriaCumplControlesHistorico(ByVal idPlanAuditoria As Integer, ByVal idEstudio As Integer)
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim dataSet As DsEstudioEscenario = New DsEstudioEscenario()

        Dim datasetEstudioEscenario As DsEstudioEscenario = daoEstudioEscenario.ConsultarDatosDeEscenariosDeAuditoriaCumplControlesActual(idEstudio)
        Dim dataSetEstudioEscenarioMonitoreo As DsEstudioEscenario

        Dim idEstudioEscenarioN As Integer

        For Each row As DsEstudioEscenario.TblEstudioEscenarioRow In datasetEstudioEscenario.TblEstudioEscenario

            ' Same filter as the monitoring copy: rows whose idProteccionEmpresaMonitoreo is 0 get
            ' no record.
            If Not row.idProteccionEmpresaMonitoreo = 0 Then
                'Inserta la Proteccion existente

                dataSet.TblEstudioEscenario.AddTblEstudioEscenarioRow(dataSet.TblEstudioEscenario.NewTblEstudioEscenarioRow())
                idEstudioEscenarioN = row.idEstudioEscenario
                dataSet.TblEstudioEscenario(0).idEstudioEscenario = idEstudioEscenarioN
                dataSet.TblEstudioEscenario(0).idProteccionEmpresaMonitoreo = row.idProteccionEmpresaMonitoreo
                dataSet.TblEstudioEscenario(0).proteccionExistenteMonitoreo = row.proteccionExistenteMonitoreo
                dataSet.TblEstudioEscenario(0).riesgoResidualMonitoreo = row.riesgoResidualMonitoreo
                dataSet.TblEstudioEscenario(0).idMonitoreo = idPlanAuditoria

                dataSetEstudioEscenarioMonitoreo = daoEstudioEscenario.ConsultarEscenarioEnEstudioEscenarioAuditoria(idEstudioEscenarioN, idPlanAuditoria, dataBase)
                ' Inserts when no history record exists for this scenario and audit plan, and
                ' otherwise updates it. The data always travels in row 0 of the scratch table.
                If dataSetEstudioEscenarioMonitoreo.TblEstudioEscenario.Count = 0 Then
                    daoEstudioEscenario.InsertarDatosDePeYRrDeEscenarioParaHistoricoCumplControles(dataSet.TblEstudioEscenario(0), dataBase)
                Else
                    daoEstudioEscenario.ActualizarDatosDePeYRrDeEscenarioParaHistoricoCumplControles(dataSet.TblEstudioEscenario(0), dataBase)
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Passes through to return the compliance percentages per scenario for one audit plan.
    ''' </summary>
    Public Function ConsultarPorcentajeCumplimientoControlesPorEscenarios(ByVal idPlanAuditoria As Integer) As DsEstudioEscenario
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)

        Dim dataSet As DsEstudioEscenario = daoEstudioEscenario.ConsultarPorcentajeCumplimientoControlesPorEscenarios(idPlanAuditoria)

        Return dataSet
    End Function

    ''' <summary>
    ''' Passes through to return the control-compliance findings for one study scenario.
    ''' </summary>
    Public Function ConsultarHallazgosCumplControlesPorEscenario(ByVal idEstudioEscenario As Integer) As DsHallazgoCumplimientoControl
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)

        Return daoEstudioEscenario.ConsultarHallazgosCumplControlesPorEscenario(idEstudioEscenario)
    End Function

End Class
End Namespace
