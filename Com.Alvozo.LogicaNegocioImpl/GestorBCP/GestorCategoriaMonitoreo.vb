Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.Core
Imports Com.Alvozo.Core.MaquinaDeEstados

Namespace GestorBCP
    ''' <summary>
    ''' Stateless singleton. Every method gets its data access objects from LocalizadorAccesoDatos
    ''' on each call, so no connection or dataset is kept between calls.
    ''' </summary>
    Public Class GestorCategoriaMonitoreo

#Region "Atributos"
        ''' <summary>
        ''' Shared slot for the one object that getInstance hands out. It stays Nothing until the
        ''' first call, and nothing in the class clears it afterwards.
        ''' </summary>
        Private Shared instance As GestorCategoriaMonitoreo = Nothing
#End Region 'Atributos

#Region "Constructores"
        ''' <summary>
        ''' The constructor is private, so code outside the class cannot create instances and has to
        ''' call getInstance. The class has no fields to set up, so the body is empty.
        ''' </summary>
        Private Sub New()
        End Sub
#End Region 'Constructores

#Region "Metodos Shared"
        ''' <summary>
        ''' The instance is created on first use. The class holds no other state.
        ''' </summary>
        Public Shared Function getInstance() As GestorCategoriaMonitoreo
            ' From the second call on, this test is false and the stored object is returned as it
            ' is.
            If IsNothing(instance) Then
                instance = New GestorCategoriaMonitoreo()
            End If

            Return instance
        End Function
#End Region 'Metodos Shared

#Region "Metodos Propios"

        ''' <summary>
        ''' Scores every monitored office against every selected category and saves one row per
        ''' office and category. It then derives each category's existing protection and residual
        ''' risk.
        ''' </summary>
        Public Sub CalcularPromedioPEyRRParaHistoricoPorCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)

            ' The four DAOs for areas, offices, guides and requirements serve the nested loops.
            ' The category DAO is used once, for the list read below the declarations.
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Dim daoAreaMonitoreo As IDaoAreaMonitoreoBcp
            daoAreaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)

            Dim daoOficinaMonitoreo As IDaoOficinaMonitoreoBcp
            daoOficinaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaMonitoreoBcp)

            Dim daoGuia As IDaoGuiaCumplimientoRequerimiento
            daoGuia = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoRequerimiento)

            Dim daoRequerimiento As IDaoRequerimientoBcp
            daoRequerimiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRequerimientoBcp)

            Dim daoProteccionCategoria As IDaoProteccionExistenteRiesgoResidual
            daoProteccionCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)

            ' The same executor object handles every office transaction below. Each pass calls
            ' BeginTran, the Finally block then calls Close, and the next pass calls BeginTran
            ' again on that same object.
            Dim dbExecutor As IDataBase
            dbExecutor = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim dsCategoriasBcp As DsCategoriaBcp
            ' This list comes from the query without ConCambioModelo. If it is empty, no office
            ' row is written. calcularProteccionPorCategoria still runs afterwards and reads the
            ' same list again.
            dsCategoriasBcp = daoCategoriaMonitoreo.ConsultarCategoriasSeleccionadasParaMonitoreo(idEmpresa, idMonitoreoBcp)

            Dim dsReqCategoria As DsRequerimientoCategoria
            Dim ds As DsAreaMonitoreoBcp
            Dim dsOficinasBcp As DsOficinaMonitoreoBcp
            Dim idCategoria As Integer
            Dim idArea As Integer
            ' The loops nest as category, area, office, key activity and requirement. The weight
            ' lookup sits in the innermost loop, so the number of queries grows with the product
            ' of those counts. The same stored answers are scored once for each category.
            For Each rowCategoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoriasBcp.TblCategoriaBcp
                idCategoria = rowCategoria.idCategoriaBcp
                ' The area list does not depend on the category, so every category is scored over
                ' the same offices.
                ds = daoAreaMonitoreo.ConsultarAreasSeleccionadasEnMonitoreo(idMonitoreoBcp)

                ' idArea is copied onto each saved row. The existence count further down uses only
                ' the category and the monitored office, so idArea has no effect on the choice
                ' between insert and update.
                For Each row As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In ds.TblAreaMonitoreoBcp
                    idArea = row.idArea
                    ' Only the area id is passed to this office query. The monitoring id is not
                    ' passed.
                    dsOficinasBcp = daoOficinaMonitoreo.ConsultarOficinasSeleccionadasParaMonitoreoPorArea(idArea)

                    For Each rowOficina As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In dsOficinasBcp.TblOficinaMonitoreoBcp
                        ' The accumulators are reset for each office, so each percentage covers
                        ' only that office's requirements for the current category.
                        Dim cumplimientoOficinaCategoria As Decimal = 0
                        ' This is the value later written to porcentajeCumplimiento. It is
                        ' assigned only when the divisor check after the loops passes.
                        Dim cumplimientoObtenido As Decimal = 0
                        Dim cumplimientoOficinaCategoriaObtenido As Decimal = 0
                        Dim promedioTotalOficinaCategoria As Decimal = 0
                        Dim cumplimientoRequerimientoPonderado As Integer = 0
                        Dim cumplimientoRequerimiento As Decimal = 0

                        Dim dsGuias As DsGuiaCumplimientoRequerimiento
                        ' Guide rows are fetched with rowOficina.idOficina. The saved row and its
                        ' existence count use rowOficina.idOficinaMonitoreoBcp, so the office row
                        ' must carry both columns. Each activity row returned here then drives its
                        ' own requirement query.
                        dsGuias = daoGuia.ConsultarActividadesClaveParaGuiaPorIdOficina(rowOficina.idOficina, idMonitoreoBcp)
                        Dim idActividadCritica As Integer
                        For Each rowGuia As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow In dsGuias.TblGuiaCumplimientoRequerimiento
                            ' The activity id is used only to narrow the requirement query on the
                            ' next lines.
                            idActividadCritica = rowGuia.idActividadCritica
                            Dim dsRequerimientosEnGuia As DsGuiaCumplimientoRequerimiento
                            ' Each row returned here carries idRequerimientoBcp and the stored
                            ' answer in valorRespuesta. A requirement that comes back under two
                            ' activities is added to both sums once for each activity.
                            dsRequerimientosEnGuia = daoGuia.ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo(rowOficina.idOficina, idActividadCritica, idMonitoreoBcp)

                            For Each rowRequerimiento As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow In dsRequerimientosEnGuia.TblGuiaCumplimientoRequerimiento
                                Dim idRequerimiento As Integer
                                Dim valorRespuesta As Decimal = 0
                                Dim promedioMaximoRequerimiento As Decimal = 0
                                ' These locals are declared inside the loop with initializers.
                                ' Each requirement therefore starts from 0, and no partial value
                                ' carries over from the previous requirement.
                                idRequerimiento = rowRequerimiento.idRequerimientoBcp
                                ' The weight depends on both the requirement and the current
                                ' category. That is how one set of answers gives a different score
                                ' for each category. Only the first returned row is read.
                                dsReqCategoria = daoRequerimiento.ConsultarImpactoDeRequerimientosPorCategoria(idRequerimiento, idCategoria)
                                ' The weight is a percentage, so weight 50 and answer 4 count as
                                ' 2. The weight lookup must return a row for every requirement and
                                ' category pair. An empty result throws at index 0.
                                valorRespuesta = (dsReqCategoria.TblRequerimientoCategoria(0).pesoCategoria / 100) * rowRequerimiento.valorRespuesta
                                ' This applies the same weight to an answer of 5. Summing these
                                ' gives the divisor, so a requirement answered 5 adds the same
                                ' amount to both sums.
                                promedioMaximoRequerimiento = (5 * (dsReqCategoria.TblRequerimientoCategoria(0).pesoCategoria / 100))
                                ' The numerator and the divisor grow together. Example: weight 20
                                ' and answer 3 add 0.2 * 3 = 0.6 here and 5 * 0.2 = 1 to the
                                ' divisor. With non-negative weights and answers from 0 to 5, the
                                ' ratio stays between 0 and 1.
                                cumplimientoOficinaCategoria = cumplimientoOficinaCategoria + valorRespuesta
                                promedioTotalOficinaCategoria = promedioTotalOficinaCategoria + promedioMaximoRequerimiento
                            Next
                        Next

                        ' Share of the achievable score. An answer of 5 on every requirement gives
                        ' 100. Example: weights 50 and 50 with answers 4 and 2 give 2 + 1 = 3
                        ' against 2.5 + 2.5 = 5, so 3 / 5 * 100 = 60. An office with no
                        ' requirements, or with only zero weights, leaves the Decimal divisor at
                        ' 0. Its percentage then stays 0.
                        If promedioTotalOficinaCategoria <> 0 Then
                            ' Unequal weights tilt the result. Weights 80 and 20 with answers 5
                            ' and 0 give 4 + 0 = 4 against 4 + 1 = 5, so 4 / 5 * 100 = 80. Equal
                            ' weights with the same answers would give 2.5 / 5 * 100 = 50.
                            cumplimientoObtenido = (cumplimientoOficinaCategoria / promedioTotalOficinaCategoria) * 100
                        End If
                        ' A single-row dataset that only carries the values to the insert or
                        ' update call.
                        Dim dsOficinasCategorias As New DsOficinaCategoriaBcp
                        ' The new row is attached to the table before its columns are set, and is
                        ' then reached through index 0. Columns that are not assigned below keep
                        ' the values that a new typed row starts with.
                        dsOficinasCategorias.TblOficinaCategoriaBcp.AddTblOficinaCategoriaBcpRow(dsOficinasCategorias.TblOficinaCategoriaBcp.NewTblOficinaCategoriaBcpRow)
                        dsOficinasCategorias.TblOficinaCategoriaBcp(0).idCategoriaBcp = idCategoria
                        ' Here the office is identified by the monitored-office id, not by
                        ' idOficina. The count and the insert or update below use the same id.
                        dsOficinasCategorias.TblOficinaCategoriaBcp(0).idOficinaMonitoreoBcp = rowOficina.idOficinaMonitoreoBcp
                        dsOficinasCategorias.TblOficinaCategoriaBcp(0).idArea = idArea
                        ' cumplimiento keeps the raw weighted sum, and porcentajeCumplimiento
                        ' keeps the share of the maximum.
                        dsOficinasCategorias.TblOficinaCategoriaBcp(0).cumplimiento = cumplimientoOficinaCategoria
                        dsOficinasCategorias.TblOficinaCategoriaBcp(0).porcentajeCumplimiento = cumplimientoObtenido

                        ' The count decides between insert and update for this category and
                        ' monitored office. It is read per office, just before that office's
                        ' transaction.
                        Dim cantidadCategoriaOficina As Integer
                        ' Insert-or-update keyed on category and monitored office. The count is
                        ' taken before the transaction starts and does not go through dbExecutor.
                        cantidadCategoriaOficina = daoOficinaMonitoreo.ContarCategoriaAndOficinaEnOficinaCategoriaBcp(idCategoria, rowOficina.idOficinaMonitoreoBcp)
                        ' Each office is saved in its own transaction. A failure later in the
                        ' loops leaves earlier offices saved, and the category step below never
                        ' runs.
                        Try
                            dbExecutor.BeginTran()
                            ' A count of zero means no row exists yet and leads to an insert. Any
                            ' other count, including more than one, leads to an update.
                            If cantidadCategoriaOficina = 0 Then
                                ' The executor is passed in, so the write joins the transaction
                                ' begun just above.
                                daoOficinaMonitoreo.GuardarRelacionOficinaCategoria(dsOficinasCategorias.TblOficinaCategoriaBcp(0), dbExecutor)
                            Else
                                daoOficinaMonitoreo.ActualizarRelacionOficinaCategoria(dsOficinasCategorias.TblOficinaCategoriaBcp(0), dbExecutor)
                            End If
                            ' Committing here makes this office's row durable before the next
                            ' office is scored.
                            dbExecutor.CommitTran()
                        Catch ex As Exception
                            ' The rollback discards only this office's pending write. The same
                            ' exception object is then rethrown to the caller.
                            dbExecutor.RollbackTran()
                            Throw ex
                        Finally
                            ' Close runs after a commit and after a rollback alike. Each office
                            ' therefore ends with the executor closed before the next BeginTran.
                            dbExecutor.Close()
                        End Try

                    Next

                Next

            Next
            ' This runs only after every office row has been committed. The category averages come
            ' from the data layer, not from the values computed in the loops above.
            calcularProteccionPorCategoria(idEmpresa, idMonitoreoBcp)
        End Sub

        ''' <summary>
        ''' Writes existing protection, its company protection level and residual risk for each
        ''' selected category of the given monitoring.
        ''' </summary>
        Protected Sub calcularProteccionPorCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)

            ' Everything in this method runs inside one transaction on its own executor. It is
            ' separate from the per-office transactions of the caller.
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Dim dbExecutor As IDataBase
            dbExecutor = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim dsCategoriasBcp As DsCategoriaBcp
            ' The category list is read again before BeginTran, with the same non-ConCambioModelo
            ' query the caller used. It matches the categories just scored, unless the data
            ' changes between the two reads.
            dsCategoriasBcp = daoCategoriaMonitoreo.ConsultarCategoriasSeleccionadasParaMonitoreo(idEmpresa, idMonitoreoBcp)

            ' These locals are reused across categories and overwritten on each pass. Only the
            ' per-category datasets are created fresh.
            Dim idProteccion As Integer
            Dim idCategoria As Integer
            Dim cantidadCategoriaMonitoreo As Integer
            Dim dsProteccion As DsProteccionRiesgo
            Dim daoProteccionCategoria As IDaoProteccionExistenteRiesgoResidual
            daoProteccionCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)

            Try
                ' One transaction covers every category. Either all category rows are written or,
                ' on any failure, none are.
                dbExecutor.BeginTran()
                For Each rowCategoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoriasBcp.TblCategoriaBcp
                    idCategoria = rowCategoria.idCategoriaBcp


                    Dim promedioProteccionCategoria As Decimal = 0
                    Dim promedioRiesgoPorCategoria As Decimal = 0

                    ' The executor is passed, so this read happens inside the transaction begun
                    ' above. Only the returned Decimal is used, and no value computed in the
                    ' caller's office loops is handed in.
                    promedioProteccionCategoria = daoCategoriaMonitoreo.ObtenerCumplimientoReqPorCategoria(idCategoria, idMonitoreoBcp, dbExecutor)
                    ' Residual risk is the complement of existing protection on a 0 to 100 scale,
                    ' so 72.5 protection gives 27.5 risk.
                    promedioRiesgoPorCategoria = 100 - promedioProteccionCategoria

                    ' The company protection level is looked up by this percentage. If no level is
                    ' returned, index 0 throws and every category rolls back.
                    dsProteccion = daoProteccionCategoria.ConsultarIdProteccionEmpresaPorPorcentajePE(promedioProteccionCategoria, idEmpresa)
                    ' Only the first returned level is used. If the lookup yields several levels,
                    ' the row order of the query decides which one is stored.
                    idProteccion = dsProteccion.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

                    ' A fresh single-row dataset per category carries the values to the insert or
                    ' update.
                    Dim dsCategoriaMonitoreo As New DsCategoriaMonitoreoBcp
                    dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp.AddTblCategoriaMonitoreoBcpRow(dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp.NewTblCategoriaMonitoreoBcpRow)
                    dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0).idCategoriaBcp = idCategoria
                    dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0).idMonitoreoBcp = idMonitoreoBcp
                    ' The three values set from here on all come from one percentage: the level id
                    ' from the lookup, the protection as read, and the risk as its complement.
                    dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0).idProteccionEmpresaMonitoreo = idProteccion
                    dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0).proteccionExistenteMonitoreo = promedioProteccionCategoria
                    dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0).riesgoResidualMonitoreo = promedioRiesgoPorCategoria
                    ' The count goes through dbExecutor, so the insert-or-update choice is made on
                    ' what this transaction sees.
                    cantidadCategoriaMonitoreo = daoCategoriaMonitoreo.ContarCategoriaAndMonitoreoEnCategoriaMonitoreoBcp(idCategoria, idMonitoreoBcp, dbExecutor)

                    ' A count of zero leads to an insert. Any other count updates the existing row
                    ' for this category and monitoring.
                    If cantidadCategoriaMonitoreo = 0 Then
                        daoCategoriaMonitoreo.InsertarProteccionExistentePorCategoriaEnMonitoreoActual(dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0), dbExecutor)
                    Else
                        daoCategoriaMonitoreo.ActualizarProteccionExistentePorCategoriaEnMonitoreoActual(dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0), dbExecutor)
                    End If
                Next
                ' There is a single commit after the loop. With an empty category list, the
                ' transaction is begun and committed with no writes.
                dbExecutor.CommitTran()
            Catch ex As Exception
                ' This undoes every category row written so far in this call, then rethrows.
                dbExecutor.RollbackTran()
                Throw ex
            Finally
                ' Close runs on success and on failure alike, and ends the use of this executor
                ' for the call.
                dbExecutor.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Returns per-category protection for the monitoring. The counts of linked activities and
        ''' areas are filled in on each row.
        ''' </summary>
        Public Function ConsultarProteccionExtenteDeCategoriasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp
            ' Nothing is written in this method. It only reads rows and fills in counts on them.
            Dim daoCategoria As IDaoCategoriaMonitoreo
            daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Dim daoModRiesgo As IDaoModeloRiesgoBcp
            daoModRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgoBcp)

            Dim dsModRiesgo As DsModRiesgo
            ' Only whether this dataset has any rows matters here. Its contents are not read.
            dsModRiesgo = daoModRiesgo.ConsultarCambioModeloRiesgoRespectoAultimoMonitoreo(idEmpresa)

            Dim dsProteccionCategoria As DsCategoriaMonitoreoBcp
            Dim idCategoria As Integer
            ' Any row from the risk-model query switches to the ConCambioModelo variant. The same
            ' switch appears in the category and ranking queries below, so they must stay in step.
            If dsModRiesgo.TblModRiesgo.Count > 0 Then
                ' The rows returned by either query must carry idCategoriaBcp, because the loop
                ' below reads it from each row.
                dsProteccionCategoria = daoCategoria.ConsultarProteccionExtenteDeCategoriasEnMonitoreoActualConCambioModelo(idEmpresa, idMonitoreoBcp)
            Else
                dsProteccionCategoria = daoCategoria.ConsultarProteccionExtenteDeCategoriasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
            End If


            ' The rows are changed in place in the dataset the DAO returned, and that same object
            ' is returned to the caller. Nothing is saved back.
            For Each rowCategoria As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsProteccionCategoria.TblCategoriaMonitoreoBcp
                Dim ds As DsActividadMonitoreo
                Dim dsAreas As DsAreaMonitoreoBcp
                idCategoria = rowCategoria.idCategoriaBcp

                ' The activity total is the number of rows this query returns, not a value stored
                ' inside them.
                ds = daoCategoria.ContarNumeroDeActividadesAsociadasPorCategoria(idCategoria, idMonitoreoBcp)
                Dim totalActividades As Integer
                totalActividades = ds.TblActividadMonitoreo.Count

                ' In the same way, the area total is the row count of TblAreaMonitoreoBcp in the
                ' returned dataset.
                dsAreas = daoCategoria.ConsultarNumeroDeCategoriasAsociadasPorCategoria(idCategoria, idMonitoreoBcp)
                Dim totalAreas As Integer
                totalAreas = dsAreas.TblAreaMonitoreoBcp.Count

                ' A zero count leaves the column as the query returned it rather than writing 0.
                If totalActividades <> 0 Then
                    ' Example: 3 activities and 0 areas set totalActividades to 3. totalAreas
                    ' keeps the value it had when the query loaded the row.
                    rowCategoria.totalActividades = totalActividades
                End If

                If totalAreas <> 0 Then
                    rowCategoria.totalAreas = totalAreas
                End If

            Next

            Return dsProteccionCategoria

        End Function

        ''' <summary>
        ''' Marks the ValorPeyRrCategoria step of the MonitoreoBcp process for the given company.
        ''' The process and step are plain strings passed to ProcesadorMaquinaDeEstados, so changing
        ''' either string changes which step is updated.
        ''' </summary>
        Public Sub ActualizarEstadoPasoVerPEPorCategoria(ByVal idEmpresa As Integer)
            Dim dbExecutor As IDataBase
            dbExecutor = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                dbExecutor.BeginTran()
                ' Visto and then Finalizado are written in one transaction. If either call fails,
                ' the step is left unchanged instead of only seen. Keep the two calls in this
                ' order.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ValorPeyRrCategoria", EstadoPosible.Visto, dbExecutor)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ValorPeyRrCategoria", EstadoPosible.Finalizado, dbExecutor)
                dbExecutor.CommitTran()
            Catch ex As Exception
                dbExecutor.RollbackTran()
                Throw ex
            Finally
                dbExecutor.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Protection per activity within a category. Each row carries its count of linked
        ''' requirements.
        ''' </summary>
        Public Function ConsultarProteccionExtenteDeActividadesPorCategoriaEnMonitoreoActual(ByVal idCategoriaBcp As Integer, _
                                                                            ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp
            Dim daoCategoria As IDaoCategoriaMonitoreo
            daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Dim dsProteccionCategoria As DsCategoriaMonitoreoBcp
            ' Each returned row must carry idActividadCritica, which the loop reads to count that
            ' activity's requirements.
            dsProteccionCategoria = daoCategoria.ConsultarProteccionExistenteDeActividadesPorCategoriaEnMonitoreoActual(idCategoriaBcp, _
                                                                                                                       idMonitoreoBcp)
            Dim idActividadCritica As Integer
            For Each rowActividad As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsProteccionCategoria.TblCategoriaMonitoreoBcp
                Dim ds As DsRequerimientoBcp
                idActividadCritica = rowActividad.idActividadCritica
                ' This is the same DAO query that
                ' ConsultarRequerimientosAsociadosActividadAndCategoriaEnMonitoreoActual returns.
                ' A row's totalRequerimientos therefore equals the size of that list for the same
                ' activity, category and monitoring, whenever the list is not empty.
                ds = daoCategoria.ConsultarRequerimientosAsociadosActividadPorCategoria(idActividadCritica, idCategoriaBcp, idMonitoreoBcp)
                Dim totalRequerimientos As Integer
                totalRequerimientos = ds.TblRequerimientoBcp.Count
                ' An empty list leaves totalRequerimientos as the first query set it, instead of
                ' writing 0.
                If totalRequerimientos <> 0 Then
                    rowActividad.totalRequerimientos = totalRequerimientos
                End If
            Next
            Return dsProteccionCategoria
        End Function

        ''' <summary>
        ''' Pass-through that returns the list behind the totals written on each activity row by
        ''' ConsultarProteccionExtenteDeActividadesPorCategoriaEnMonitoreoActual.
        ''' </summary>
        Public Function ConsultarRequerimientosAsociadosActividadAndCategoriaEnMonitoreoActual(ByVal idActividadCritica As Integer, _
                                                                               ByVal idCategoriaBcp As Integer, _
                                                                               ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
            Dim daoCategoria As IDaoCategoriaMonitoreo
            daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoria.ConsultarRequerimientosAsociadosActividadPorCategoria(idActividadCritica, idCategoriaBcp, idMonitoreoBcp)
        End Function

        ''' <summary>
        ''' Same as the activity version, grouped by area.
        ''' </summary>
        Public Function ConsultarProteccionExtenteDeAreasPorCategoriaEnMonitoreoActual(ByVal idCategoriaBcp As Integer, _
                                                                                      ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp
            Dim daoCategoria As IDaoCategoriaMonitoreo
            daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Dim dsProteccionCategoria As DsCategoriaMonitoreoBcp
            ' Each returned row must carry idArea, which the loop below uses for the per-area
            ' requirement query.
            dsProteccionCategoria = daoCategoria.ConsultarProteccionExistenteDeAreasPorCategoriaEnMonitoreoActual(idCategoriaBcp, _
                                                                                                                       idMonitoreoBcp)
            Dim idArea As Integer
            For Each rowArea As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsProteccionCategoria.TblCategoriaMonitoreoBcp
                Dim ds As DsRequerimientoBcp
                idArea = rowArea.idArea
                ' This is the same query as
                ' ConsultarRequerimientosAsociadosAreaAndCategoriaEnMonitoreoActual. When the
                ' count is not 0, each area row's total matches that method's row count for the
                ' same arguments.
                ds = daoCategoria.ConsultarRequerimientosAsociadosAreaPorCategoria(idArea, idCategoriaBcp, idMonitoreoBcp)
                Dim totalRequerimientos As Integer
                totalRequerimientos = ds.TblRequerimientoBcp.Count
                If totalRequerimientos <> 0 Then
                    rowArea.totalRequerimientos = totalRequerimientos
                End If
            Next
            Return dsProteccionCategoria
        End Function

        ''' <summary>
        ''' Pass-through that returns the list counted per area by the method above.
        ''' </summary>
        Public Function ConsultarRequerimientosAsociadosAreaAndCategoriaEnMonitoreoActual(ByVal idArea As Integer, _
                                                                               ByVal idCategoriaBcp As Integer, _
                                                                               ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
            Dim daoCategoria As IDaoCategoriaMonitoreo
            daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoria.ConsultarRequerimientosAsociadosAreaPorCategoria(idArea, idCategoriaBcp, idMonitoreoBcp)
        End Function


        ''' <summary>
        ''' Only the company id is passed. The query decides which categories count as monitored.
        ''' </summary>
        Public Function ConsultarCategoriasQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsCategoriaMonitoreoBcp
            Dim daoCategoria As IDaoCategoriaMonitoreo
            daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
            Return daoCategoria.ConsultarCategoriasQueHanSidoMonitoreadas(idEmpresa)
        End Function

        ''' <summary>
        ''' Only the category id is passed. No company or monitoring filter is applied in this
        ''' method.
        ''' </summary>
        Public Function ConsultarHistoricoMonitoreosPorCategoria(ByVal idCategoriaBcp As Integer) As DsHistoricoMonitoreo
            Dim daoCategoria As IDaoCategoriaMonitoreo
            daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoria.ConsultarHistoricoMonitoreosPorCategoria(idCategoriaBcp)
        End Function

        ''' <summary>
        ''' Returns the category's data from the DAO as it is. Nothing is added or changed here.
        ''' </summary>
        Public Function ConsultarDatosCategoriaPorIdParaBcp(ByVal idCategoriaBcp As Integer) As DsCategoriaBcp
            Dim daoCategoria As IDaoCategoriaMonitoreo
            daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
            Return daoCategoria.ConsultarDatosCategoriaPorIdParaBcp(idCategoriaBcp)
        End Function

        ''' <summary>
        ''' Marks the HistoricosPeBcp step as seen and finished in one transaction.
        ''' </summary>
        Public Sub ActualizarEstadoPasoVerHistoricoMonitoreos(ByVal idEmpresa As Integer)
            Dim dbExecutor As IDataBase
            dbExecutor = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                dbExecutor.BeginTran()
                ' Visto is written before Finalizado, in the same order as the other two
                ' step-marking methods.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "HistoricosPeBcp", EstadoPosible.Visto, dbExecutor)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "HistoricosPeBcp", EstadoPosible.Finalizado, dbExecutor)
                dbExecutor.CommitTran()
            Catch ex As Exception
                dbExecutor.RollbackTran()
                Throw ex
            Finally
                dbExecutor.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Chooses the category list query by whether the risk-model query returns any row.
        ''' </summary>
        Public Function ConsultarCategoriasSeleccionadasEnMonitoreoActual(ByVal idEmpresa As Integer,
                                                                          ByVal idMonitoreoBcp As Integer) As DsCategoriaBcp

            Dim daoCategoria As IDaoCategoriaMonitoreo
            daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Dim daoModRiesgo As IDaoModeloRiesgoBcp
            daoModRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgoBcp)

            Dim dsModRiesgo As DsModRiesgo
            dsModRiesgo = daoModRiesgo.ConsultarCambioModeloRiesgoRespectoAultimoMonitoreo(idEmpresa)
            Dim dsCategoriasBcp As DsCategoriaBcp

            ' Any row selects the ConCambioModelo list; with no rows the plain list is returned.
            ' These are the same two lists read by
            ' CalcularPromedioPEyRRParaHistoricoPorCategoriaConCambioModelo and
            ' CalcularPromedioPEyRRParaHistoricoPorCategoria respectively.
            If dsModRiesgo.TblModRiesgo.Count > 0 Then
                dsCategoriasBcp = daoCategoria.ConsultarCategoriasSeleccionadasParaMonitoreoConCambioModelo(idEmpresa, idMonitoreoBcp)
            Else
                dsCategoriasBcp = daoCategoria.ConsultarCategoriasSeleccionadasParaMonitoreo(idEmpresa, idMonitoreoBcp)
            End If

            Return dsCategoriasBcp
        End Function

        ''' <summary>
        ''' Uses the same risk-model switch as the category queries above.
        ''' </summary>
        Public Function ConsultarRankingExpoRiesgoPorCategoria(ByVal idEmpresa As Integer,
                                                               ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp
            Dim daoCategoria As IDaoCategoriaMonitoreo
            daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Dim daoModRiesgo As IDaoModeloRiesgoBcp
            daoModRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgoBcp)

            Dim dsModRiesgo As DsModRiesgo
            ' The risk-model data is read on each call, so two calls can pick different ranking
            ' queries if that data changes between them.
            dsModRiesgo = daoModRiesgo.ConsultarCambioModeloRiesgoRespectoAultimoMonitoreo(idEmpresa)
            Dim dsCategoriaMonitoreo As DsCategoriaMonitoreoBcp

            If dsModRiesgo.TblModRiesgo.Count > 0 Then
                dsCategoriaMonitoreo = daoCategoria.ConsultarRankingExpoRiesgoPorCategoriaConcambioModelo(idEmpresa, idMonitoreoBcp)
            Else
                dsCategoriaMonitoreo = daoCategoria.ConsultarRankingExpoRiesgoPorCategoria(idEmpresa, idMonitoreoBcp)
            End If

            Return dsCategoriaMonitoreo
        End Function

        ''' <summary>
        ''' Uses the same risk-model switch, between the area-view ranking queries.
        ''' </summary>
        Public Function ConsultarRankingExpoRiesgoPorCategoriaVistaPorArea(ByVal idEmpresa As Integer,
                                                                           ByVal idMonitoreobcp As Integer) As DsCategoriaMonitoreoBcp
            Dim daoCategoria As IDaoCategoriaMonitoreo
            daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Dim daoModRiesgo As IDaoModeloRiesgoBcp
            daoModRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgoBcp)

            Dim dsModRiesgo As DsModRiesgo
            dsModRiesgo = daoModRiesgo.ConsultarCambioModeloRiesgoRespectoAultimoMonitoreo(idEmpresa)
            Dim dsRanking As DsCategoriaMonitoreoBcp

            If dsModRiesgo.TblModRiesgo.Count > 0 Then
                ' In this view, the query used after a model change is the one named
                ' ConCambioCategoria.
                dsRanking = daoCategoria.ConsultarRankingExpoRiesgoPorCategoriaVistaPorAreaConCambioCategoria(idEmpresa, idMonitoreobcp)
            Else
                dsRanking = daoCategoria.ConsultarRankingExpoRiesgoPorCategoriaVistaPorArea(idEmpresa, idMonitoreobcp)
            End If

            Return dsRanking
        End Function

        ''' <summary>
        ''' Unlike the area view, this method has no risk-model check. The same query runs in every
        ''' case.
        ''' </summary>
        Public Function ConsultarRankingExpoRiesgoPorCategoriaVistaPorActividad(ByVal idEmpresa As Integer,
                                                                    ByVal idMonitoreobcp As Integer) As DsCategoriaMonitoreoBcp
            Dim daoCategoria As IDaoCategoriaMonitoreo
            daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoria.ConsultarRankingExpoRiesgoPorCategoriaVistaPorActividad(idEmpresa, idMonitoreobcp)
        End Function

        ''' <summary>
        ''' Recomputes the category's exposure factor for this monitoring and stores it. It then
        ''' returns the full exposure history for the category.
        ''' </summary>
        Public Function ConsultarHistoricoMonitoreosExpoRiesgoPorCategoria(ByVal idCategoriaBcp As Integer,
                                                                           ByVal idMonitoreoBcp As Integer) As DsHistoricoMonitoreo

            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            ' Holds the single row that GuardarFactorExposicionCategoriaMonitoreo writes.
            Dim dsFactoresExposicionRiesgo As New DsCategoriaMonitoreoBcp
            Dim dsReqsAndPromedioRta As DsRequerimientoCategoria
            Dim dsPesoRequerimiento As DsRequerimientoCategoria

            Dim idRequerimiento As Integer
            Dim impactoRequerimientoEnCategoria As Decimal
            Dim promedioRtaReq As Decimal
            Dim pesoRequerimiento As Decimal
            ' Each returned row carries a requirement and its average answer in promedioValorRta.
            dsReqsAndPromedioRta = daoCategoriaMonitoreo.ConsultarRequerimientosAndPromedioRtaMonitoreoAsociadosACategoria(idCategoriaBcp, _
                                                                                                                          idMonitoreoBcp)
            ' The variable is declared without an initializer. A Decimal local starts at 0 on each
            ' call, so the sum begins fresh every time.
            Dim factorExposicionCategoria As Decimal
            For Each rowRequerimiento As DsRequerimientoCategoria.TblRequerimientoCategoriaRow In dsReqsAndPromedioRta.TblRequerimientoCategoria
                idRequerimiento = rowRequerimiento.idRequerimientoBcp
                ' promedioValorRta is read with no null check, so every row must carry an average.
                ' Only the weight below is checked for null.
                promedioRtaReq = rowRequerimiento.promedioValorRta
                ' One weight lookup is made per requirement for this category. This is the same
                ' pairing of requirement and category that the office scoring uses.
                dsPesoRequerimiento = daoCategoriaMonitoreo.ConsultarPesoRequerimientoPorCategoria(idRequerimiento, idCategoriaBcp)
                ' A null weight counts as 0, so that requirement adds nothing to the factor. At
                ' least one weight row is still required, or index 0 throws.
                If dsPesoRequerimiento.TblRequerimientoCategoria(0).IspesoCategoriaNull Then
                    pesoRequerimiento = 0
                Else
                    pesoRequerimiento = (dsPesoRequerimiento.TblRequerimientoCategoria(0).pesoCategoria) / 100
                End If

                ' Example: weight 30 and average answer 4 give 0.3 * 4 = 1.2. The factor is the
                ' sum over all requirements of the category, and it stays 0 when none are
                ' returned.
                impactoRequerimientoEnCategoria = pesoRequerimiento * promedioRtaReq
                factorExposicionCategoria = factorExposicionCategoria + impactoRequerimientoEnCategoria
            Next
            ' The row is attached first and then filled through index 0, as in the other
            ' single-row datasets of this class.
            dsFactoresExposicionRiesgo.TblCategoriaMonitoreoBcp.AddTblCategoriaMonitoreoBcpRow(dsFactoresExposicionRiesgo.TblCategoriaMonitoreoBcp.NewTblCategoriaMonitoreoBcpRow)
            dsFactoresExposicionRiesgo.TblCategoriaMonitoreoBcp(0).idCategoriaBcp = idCategoriaBcp
            dsFactoresExposicionRiesgo.TblCategoriaMonitoreoBcp(0).valorExpoRiesgo = factorExposicionCategoria
            dsFactoresExposicionRiesgo.TblCategoriaMonitoreoBcp(0).idMonitoreoBcp = idMonitoreoBcp

            ' The factor is saved before the history is read, so the returned history includes the
            ' value for this monitoring. Every call writes it again, outside any transaction.
            GuardarFactorExposicionCategoriaMonitoreo(dsFactoresExposicionRiesgo)

            ' The history is read by category id only, after the save above. Its result is
            ' returned unchanged.
            Return daoCategoriaMonitoreo.ConsultarHistoricoMonitoreosExpoRiesgoPorCategoria(idCategoriaBcp)

        End Function


        ''' <summary>
        ''' Only the first row of the dataset is written.
        ''' </summary>
        Protected Sub GuardarFactorExposicionCategoriaMonitoreo(ByVal factoresExposicionRiesgo As DsCategoriaMonitoreoBcp)
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            daoCategoriaMonitoreo.GuardarFactorExpoRiesgoDeCategoriaEnMonitoreo(factoresExposicionRiesgo.TblCategoriaMonitoreoBcp(0))

        End Sub


        ''' <summary>
        ''' Marks the HistoricoExpoRiesgo step as seen and finished in one transaction.
        ''' </summary>
        Public Sub ActualizarEstadoPasoVerHistoricoMonitoreosExpoRiesgo(ByVal idEmpresa As Integer)
            Dim dbExecutor As IDataBase
            dbExecutor = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                dbExecutor.BeginTran()
                ' Follows the same pattern as ActualizarEstadoPasoVerHistoricoMonitoreos, with
                ' HistoricoExpoRiesgo as the step name.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "HistoricoExpoRiesgo", EstadoPosible.Visto, dbExecutor)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "HistoricoExpoRiesgo", EstadoPosible.Finalizado, dbExecutor)
                dbExecutor.CommitTran()
            Catch ex As Exception
                dbExecutor.RollbackTran()
                Throw ex
            Finally
                dbExecutor.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Counterpart of CalcularPromedioPEyRRParaHistoricoPorCategoria used when the risk model
        ''' changed. Each category average comes straight from the data layer instead of from
        ''' per-office scoring, and all categories share one transaction.
        ''' </summary>
        Public Sub CalcularPromedioPEyRRParaHistoricoPorCategoriaConCambioModelo(ByVal idEmpresa As Integer, _
                                                                                 ByVal idMonitoreoBcp As Integer)

            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Dim daoProteccionCategoria As IDaoProteccionExistenteRiesgoResidual
            daoProteccionCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)

            Dim dbExecutor As IDataBase
            dbExecutor = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)


            Dim dsCategoriasBcp As DsCategoriaBcp
            ' This uses the ConCambioModelo category list, so its categories can differ from those
            ' processed by CalcularPromedioPEyRRParaHistoricoPorCategoria. The list is read before
            ' BeginTran.
            dsCategoriasBcp = daoCategoriaMonitoreo.ConsultarCategoriasSeleccionadasParaMonitoreoConCambioModelo(idEmpresa, idMonitoreoBcp)

            Dim idCategoria As Integer
            Dim porcentajeProteccion As Decimal
            Dim porcentajeRiesgo As Decimal
            Dim dsProteccion As DsProteccionRiesgo
            Dim idProteccion As Integer
            Dim cantidadCategoriaMonitoreo As Integer

            Try
                ' The transaction begins before the loop, so the averages, level lookups, counts
                ' and writes for all categories run inside it.
                dbExecutor.BeginTran()

                Dim dsProteccionExistente As DsCategoriaMonitoreoBcp
                For Each rowCategoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoriasBcp.TblCategoriaBcp
                    idCategoria = rowCategoria.idCategoriaBcp

                    ' The data layer computes the average through dbExecutor. No office rows are
                    ' scored or written in this method.
                    dsProteccionExistente = daoCategoriaMonitoreo.CalcularValorPromedioDeProteccionExistentePorCategoriaEnMonitoreo(idCategoria, idMonitoreoBcp, dbExecutor)
                    ' The average query must return a row with a value. An empty result throws and
                    ' rolls back every category.
                    porcentajeProteccion = Convert.ToDecimal(dsProteccionExistente.TblCategoriaMonitoreoBcp(0).proteccionExistente)
                    ' Example: 64 protection gives 100 - 64 = 36 residual risk.
                    porcentajeRiesgo = 100 - porcentajeProteccion
                    dsProteccion = daoProteccionCategoria.ConsultarIdProteccionEmpresaPorPorcentajePE(porcentajeProteccion, idEmpresa)
                    ' Only the first level row is used, as in calcularProteccionPorCategoria. An
                    ' empty lookup throws at index 0 and rolls back all categories.
                    idProteccion = dsProteccion.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

                    Dim dsCategoriaMonitoreo As DsCategoriaMonitoreoBcp
                    dsCategoriaMonitoreo = New DsCategoriaMonitoreoBcp
                    dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp.AddTblCategoriaMonitoreoBcpRow(dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp.NewTblCategoriaMonitoreoBcpRow)
                    dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0).idCategoriaBcp = idCategoria
                    dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0).idMonitoreoBcp = idMonitoreoBcp
                    dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0).idProteccionEmpresaMonitoreo = idProteccion
                    dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0).proteccionExistenteMonitoreo = porcentajeProteccion
                    dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0).riesgoResidualMonitoreo = porcentajeRiesgo

                    ' The count goes through the executor, inside the transaction, in the same way
                    ' as the category step of the other path.
                    cantidadCategoriaMonitoreo = daoCategoriaMonitoreo.ContarCategoriaAndMonitoreoEnCategoriaMonitoreoBcp(idCategoria, idMonitoreoBcp, dbExecutor)

                    ' A count of zero leads to an insert, and any other count to an update, keyed
                    ' on category and monitoring.
                    If cantidadCategoriaMonitoreo = 0 Then
                        daoCategoriaMonitoreo.InsertarProteccionExistentePorCategoriaEnMonitoreoActual(dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0), dbExecutor)
                    Else
                        daoCategoriaMonitoreo.ActualizarProteccionExistentePorCategoriaEnMonitoreoActual(dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp(0), dbExecutor)
                    End If

                Next

                ' The commit is reached only if every category in the list succeeded.
                dbExecutor.CommitTran()
            Catch ex As Exception
                ' Undoes every category write of this call, then rethrows.
                dbExecutor.RollbackTran()
                Throw ex
            Finally
                dbExecutor.Close()
            End Try

        End Sub

        Public Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea(ByVal idCategoriaBcp As Integer,
                                                                    ByVal idMonitoreoBcp As Integer) As Decimal
            Dim daoTipoArea As IDaoTipoAreaMonitoreo
            ' This total uses the type-of-area DAO. The matching weighting and ranking methods
            ' below use the category DAO.
            daoTipoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo)

            Return daoTipoArea.ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea(idCategoriaBcp, idMonitoreoBcp)
        End Function

        ''' <summary>
        ''' Only the monitoring id is passed, and the DAO result is returned unchanged.
        ''' </summary>
        Public Function ConsultarDatosExposicionARiesgosDelPlanPorCategoria(ByVal idMonitoreoBcp As Integer) As DsCategoriaMonitoreoBcp
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ConsultarDatosExposicionARiesgosDelPlanPorCategoria(idMonitoreoBcp)
        End Function

        ''' <summary>
        ''' Returns a Decimal weighting. Its ranking counterpart below takes the same arguments and
        ''' returns an Integer.
        ''' </summary>
        Public Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaATipoArea(ByVal idCategoriaBcp As Integer,
                                                                                  ByVal idMonitoreoBcp As Integer) As Decimal
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaATipoArea(idCategoriaBcp, idMonitoreoBcp)
        End Function

        ''' <summary>
        ''' Takes the same category and monitoring ids as the weighting method above, but the result
        ''' is an Integer.
        ''' </summary>
        Public Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaATipoArea(ByVal idCategoriaBcp As Integer,
                                                                                  ByVal idMonitoreoBcp As Integer) As Integer
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerRankingExpoRiesgoPorCategoriaAsociadaATipoArea(idCategoriaBcp, idMonitoreoBcp)
        End Function


        ''' <summary>
        ''' Area-level counterpart of the type-of-area pair above, with the same argument list and
        ''' return types.
        ''' </summary>
        Public Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAArea(ByVal idCategoriaBcp As Integer, _
                                                                              ByVal idMonitoreoBcp As Integer) As Decimal
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAArea(idCategoriaBcp, idMonitoreoBcp)
        End Function

        Public Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaAArea(ByVal idCategoriaBcp As Integer, _
                                                                              ByVal idMonitoreoBcp As Integer) As Integer
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerRankingExpoRiesgoPorCategoriaAsociadaAArea(idCategoriaBcp, idMonitoreoBcp)
        End Function

        ''' <summary>
        ''' Activity-level counterpart: Decimal for the weighting and Integer for the ranking.
        ''' </summary>
        Public Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAActividad(ByVal idCategoriaBcp As Integer, _
                                                                                   ByVal idMonitoreoBcp As Integer) As Decimal
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAActividad(idCategoriaBcp, idMonitoreoBcp)
        End Function

        Public Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaAActividad(ByVal idCategoriaBcp As Integer, _
                                                                                   ByVal idMonitoreoBcp As Integer) As Integer
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerRankingExpoRiesgoPorCategoriaAsociadaAActividad(idCategoriaBcp, idMonitoreoBcp)
        End Function


        ''' <summary>
        ''' The Ponderacion, Ranking and Total values by type of area, area and activity are read
        ''' straight from the data layer. Nothing is computed here.
        ''' </summary>
        Public Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeTipoArea(ByVal idCategoriaBcp As Integer, _
                                                                                ByVal idMonitoreoBcp As Integer, _
                                                                                ByVal idTipoArea As Integer) As Decimal
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeTipoArea(idCategoriaBcp, idMonitoreoBcp, idTipoArea)
        End Function

        ''' <summary>
        ''' The type-of-area id is passed together with the category and monitoring, so the ranking
        ''' is for that single type of area.
        ''' </summary>
        Public Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeTipoArea(ByVal idCategoriaBcp As Integer, _
                                                                                ByVal idMonitoreoBcp As Integer, _
                                                                                ByVal idTipoArea As Integer) As Integer
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeTipoArea(idCategoriaBcp, idMonitoreoBcp, idTipoArea)
        End Function

        ''' <summary>
        ''' Decimal total for the same three keys as the two type-of-area methods above.
        ''' </summary>
        Public Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeTipoArea(ByVal idCategoriaBcp As Integer, _
                                                                                ByVal idMonitoreoBcp As Integer, _
                                                                                ByVal idTipoArea As Integer) As Decimal
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeTipoArea(idCategoriaBcp, idMonitoreoBcp, idTipoArea)
        End Function


        ''' <summary>
        ''' The same three values, keyed by a single area id instead of a type of area.
        ''' </summary>
        Public Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeArea(ByVal idCategoriaBcp As Integer, _
                                                                                ByVal idMonitoreoBcp As Integer, _
                                                                                ByVal idArea As Integer) As Decimal
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeArea(idCategoriaBcp, idMonitoreoBcp, idArea)
        End Function

        Public Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeArea(ByVal idCategoriaBcp As Integer, _
                                                                                ByVal idMonitoreoBcp As Integer, _
                                                                                ByVal idArea As Integer) As Integer
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeArea(idCategoriaBcp, idMonitoreoBcp, idArea)
        End Function

        Public Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeArea(ByVal idCategoriaBcp As Integer, _
                                                                                ByVal idMonitoreoBcp As Integer, _
                                                                                ByVal idArea As Integer) As Decimal
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeArea(idCategoriaBcp, idMonitoreoBcp, idArea)
        End Function


        ''' <summary>
        ''' The same three values, keyed by the activity id passed as idActividadCritica.
        ''' </summary>
        Public Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeActividad(ByVal idCategoriaBcp As Integer, _
                                                                                  ByVal idMonitoreoBcp As Integer, _
                                                                                  ByVal idActividadCritica As Integer) As Decimal
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeActividad(idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
        End Function

        Public Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeActividad(ByVal idCategoriaBcp As Integer, _
                                                                                  ByVal idMonitoreoBcp As Integer, _
                                                                                  ByVal idActividadCritica As Integer) As Integer
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeActividad(idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
        End Function

        ''' <summary>
        ''' Last of the activity-keyed set. Like the others, it returns the DAO's value unchanged.
        ''' </summary>
        Public Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeActividad(ByVal idCategoriaBcp As Integer, _
                                                                                  ByVal idMonitoreoBcp As Integer, _
                                                                                  ByVal idActividadCritica As Integer) As Decimal
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo
            daoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Return daoCategoriaMonitoreo.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeActividad(idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
        End Function
#End Region 'Metodos Propios
    End Class
End Namespace
