' Computes and stores figures for each area type in a BCP monitoring run: average existing
' protection with its residual risk, and risk exposure broken down by category and by requirement,
' each followed by a percentage share and a descending rank. One shared instance is obtained
' through getInstance, and every method resolves its data-access objects from
' LocalizadorAccesoDatos on each call, so the instance carries no other state. Exposure work runs
' in layers: raw factors per area type and category, or per requirement, are saved first, then
' consolidation methods read the saved totals back, sum them, write percentages in a second pass
' and rank from a descending query. Two step-marking methods move a named state-machine step to
' EN_PROGRESO and then TERMINADO inside one transaction. The read methods mostly pass through to
' the DAO, and a few of them add counts onto the rows they return.
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Core.MaquinaDeEstados
Namespace GestorBCP
    Public Class GestorTipoAreaMonitoreo
#Region "Propiedades"
        ''' <summary>
        ''' Holds the single instance. It stays Nothing until the first getInstance call creates it
        ''' and is then reused for the rest of the process.
        ''' </summary>
        Private Shared instance As GestorTipoAreaMonitoreo = Nothing
#End Region
#Region "Constructores"
        ''' <summary>
        ''' The constructor is private, so getInstance is the only way for outside code to obtain an
        ''' object of this class.
        ''' </summary>
        Private Sub New()
        End Sub
#End Region
#Region "Metodos Generados"
#Region "Singleton"
        ''' <summary>
        ''' Creates the instance on the first call and returns that same object on every later call.
        ''' </summary>
        Public Shared Function getInstance() As GestorTipoAreaMonitoreo
            If IsNothing(instance) Then
                instance = New GestorTipoAreaMonitoreo
            End If
            Return instance
        End Function
#End Region
        ''' <summary>
        ''' For each area type selected in the run, this reads the average existing protection and
        ''' derives residual risk as 100 minus that average. It maps the percentage to the company's
        ''' protection level id and then inserts or updates the area type's monitoring row. Every
        ''' write goes through db inside one transaction, so the batch is stored completely or not
        ''' at all.
        ''' </summary>
        Public Sub CalcularPromedioPEyRRParaHistoricoPorTipoArea(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
            ' Holds the result of the existence check for the current area type. The loop reuses
            ' it for each area type.
            Dim existeTipoAreaMonitoreo As Integer
            Dim idProteccionEmpresa As Integer
            Dim idTipoArea As Integer
            Dim proteccionExistentePorcentajeEnMonitoreoActual As Decimal
            Dim dsProteccion As DsProteccionRiesgo
            Dim riesgoResidual As Decimal
            Dim dsTAMMonitoreo As DsTipoAreaMonitoreo
            ' The selected area types are read once, before BeginTran. An empty result leaves the
            ' loop with nothing to do, and the transaction commits with no writes.
            Dim dsTiposArea As DsTipoArea = daoTipoAreaMonitoreo.ConsultarTiposAreaSeleccionadasParaMonitoreo(idEmpresa, idMonitoreoBcp)
            Try
                ' The loop's calls that take db get it passed in. An exception for any area type
                ' therefore rolls back the rows already written for earlier area types in the same
                ' call.
                db.BeginTran()
                For Each rowTipoArea As DsTipoArea.TblTipoAreaRow In dsTiposArea.TblTipoArea
                    idTipoArea = rowTipoArea.idTipoArea
                    ' The average protection for this area type and run is computed by the DAO.
                    ' The variable is reused below for a new dataset.
                    dsTAMMonitoreo = daoTipoAreaMonitoreo.CalcularValorPromedioDeProteccionExistentePorTipoAreaEnMonitoreo(idTipoArea, idMonitoreoBcp, db)
                    ' This takes the first row of the DAO result as the average for the area type
                    ' and converts it to Decimal. An empty result throws on index 0, and the whole
                    ' batch is rolled back.
                    proteccionExistentePorcentajeEnMonitoreoActual = Convert.ToDecimal(dsTAMMonitoreo.TblTipoAreaMonitoreo(0).proteccionExistente)
                    ' Protection is treated as a percentage out of 100. An average of 72.5 gives a
                    ' residual risk of 27.5, and an average of 100 gives 0.
                    riesgoResidual = 100 - proteccionExistentePorcentajeEnMonitoreoActual
                    ' This finds the company protection level that matches this percentage. Only
                    ' the first returned row's id is used. If there is no match, the index access
                    ' throws and the transaction rolls back.
                    dsProteccion = daoProteccionExistenteRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(proteccionExistentePorcentajeEnMonitoreoActual, idEmpresa)
                    idProteccionEmpresa = dsProteccion.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa
                    ' A fresh dataset replaces the query result. The row that gets persisted then
                    ' carries only the keys and values assigned below.
                    dsTAMMonitoreo = New DsTipoAreaMonitoreo
                    dsTAMMonitoreo.TblTipoAreaMonitoreo.AddTblTipoAreaMonitoreoRow(dsTAMMonitoreo.TblTipoAreaMonitoreo.NewTblTipoAreaMonitoreoRow)
                    dsTAMMonitoreo.TblTipoAreaMonitoreo(0).idTipoArea = idTipoArea
                    dsTAMMonitoreo.TblTipoAreaMonitoreo(0).idMonitoreoBcp = idMonitoreoBcp
                    dsTAMMonitoreo.TblTipoAreaMonitoreo(0).idProteccionEmpresaMonitoreo = idProteccionEmpresa
                    dsTAMMonitoreo.TblTipoAreaMonitoreo(0).proteccionExistenteMonitoreo = proteccionExistentePorcentajeEnMonitoreoActual
                    dsTAMMonitoreo.TblTipoAreaMonitoreo(0).riesgoResidualMonitoreo = riesgoResidual
                    ' This is an upsert keyed on area type and run: a count of 0 inserts, and any
                    ' other count updates. Running the method twice for the same run overwrites
                    ' the stored values instead of adding rows.
                    existeTipoAreaMonitoreo = daoTipoAreaMonitoreo.ContarTipoAreaAndMonitoreoEnTipoAreaMonitoreoBcp(idTipoArea, idMonitoreoBcp, db)
                    If existeTipoAreaMonitoreo = 0 Then
                        daoTipoAreaMonitoreo.InsertarProteccionExistentePorTipoAreaEnMonitoreoActual(dsTAMMonitoreo.TblTipoAreaMonitoreo(0), db)
                    Else
                        daoTipoAreaMonitoreo.ActualizarProteccionExistentePorTipoAreaEnMonitoreoActual(dsTAMMonitoreo.TblTipoAreaMonitoreo(0), db)
                    End If
                Next
                ' The commit is reached only after every selected area type has been written.
                db.CommitTran()
            Catch ex As Exception
                ' Any failure undoes the writes made so far and rethrows to the caller. Finally
                ' closes the connection on both the success path and the failure path.
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub
        ''' <summary>
        ''' Returns the protection rows for each area type in the run. Each row is extended with the
        ''' number of activities and the number of categories linked to that area type in the same
        ''' run.
        ''' </summary>
        Public Function ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim idTipoArea As Integer
            Dim dsTiposAreaMonitoreo As DsTipoAreaMonitoreo = daoTipoAreaMonitoreo.ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
            For Each row As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In dsTiposAreaMonitoreo.TblTipoAreaMonitoreo
                idTipoArea = row.idTipoArea
                ' The activity count comes back as a number. The categories come back as rows, and
                ' the next line counts them.
                Dim actividades As Integer = daoTipoAreaMonitoreo.ContarNumeroDeActividadesAsociadasPorTipoArea(idTipoArea, idMonitoreoBcp)
                Dim dsCategoria As DsTipoAreaMonitoreo = daoTipoAreaMonitoreo.ConsultarNumeroDeCategoriasAsociadasPorTipoArea(idTipoArea, idMonitoreoBcp)
                Dim categorias As Integer = dsCategoria.TblTipoAreaMonitoreo.Count
                ' A count of zero is not written, so such a row keeps whatever value the DAO
                ' returned in totalActividades or totalCategorias. The same rule applies to the
                ' category count below.
                If actividades <> 0 Then
                    row.totalActividades = actividades
                End If
                If categorias <> 0 Then
                    row.totalCategorias = categorias
                End If
            Next
            Return dsTiposAreaMonitoreo
        End Function
        ''' <summary>
        ''' Returns the protection rows for each activity in one area type and run. Each row carries
        ''' the number of requirements linked to that activity, area type and run.
        ''' </summary>
        Public Function ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim dsTiposAreaMonitoreo As DsTipoAreaMonitoreo = daoTipoAreaMonitoreo.ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual(idTipoArea, idMonitoreoBcp)
            Dim idActividadCritica As Integer
            Dim dsRequerimientos As DsRequerimientoBcp
            Dim totalRequerimientos As Integer
            For Each row As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In dsTiposAreaMonitoreo.TblTipoAreaMonitoreo
                idActividadCritica = row.idActividadCritica
                ' This is the same query that
                ' ConsultarRequerimientosAsociadosActividadAndTipoAreaEnMonitoreoActual exposes,
                ' so the count matches the list that method would return for this activity.
                dsRequerimientos = daoTipoAreaMonitoreo.ConsultarRequerimientosAsociadosActividadPorTipoArea(idActividadCritica, idTipoArea, idMonitoreoBcp)
                totalRequerimientos = dsRequerimientos.TblRequerimientoBcp.Count
                ' A count of zero is skipped, and the row keeps the DAO's value for
                ' totalRequerimientos.
                If totalRequerimientos <> 0 Then
                    row.totalRequerimientos = totalRequerimientos
                End If
            Next
            Return dsTiposAreaMonitoreo
        End Function
        ''' <summary>
        ''' Pass-through that lists the requirements whose number is shown per activity by
        ''' ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual.
        ''' </summary>
        Public Function ConsultarRequerimientosAsociadosActividadAndTipoAreaEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Return daoTipoAreaMonitoreo.ConsultarRequerimientosAsociadosActividadPorTipoArea(idActividadCritica, idTipoArea, idMonitoreoBcp)
        End Function
        ''' <summary>
        ''' Returns the protection rows for each category in one area type and run. Each row carries
        ''' the number of requirements linked to that category, area type and run, counted from the
        ''' query that ConsultarRequerimientosAsociadosACategoriaAndTipoAreaEnMonitoreoActual
        ''' exposes.
        ''' </summary>
        Public Function ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim dsTiposAreaMonitoreo As DsTipoAreaMonitoreo = daoTipoAreaMonitoreo.ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual(idTipoArea, idMonitoreoBcp)
            Dim idCategoriaBcp As Integer
            Dim dsRequerimientos As DsRequerimientoBcp
            Dim totalRequerimientos As Integer
            For Each row As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In dsTiposAreaMonitoreo.TblTipoAreaMonitoreo
                idCategoriaBcp = row.idCategoriaBcp
                dsRequerimientos = daoTipoAreaMonitoreo.ConsultarRequerimientosAsociadosACategoriaPorTipoArea(idCategoriaBcp, idTipoArea, idMonitoreoBcp)
                totalRequerimientos = dsRequerimientos.TblRequerimientoBcp.Count
                ' A count of zero leaves totalRequerimientos as the DAO returned it.
                If totalRequerimientos <> 0 Then
                    row.totalRequerimientos = totalRequerimientos
                End If
            Next
            Return dsTiposAreaMonitoreo
        End Function
        ''' <summary>
        ''' Pass-through that lists the requirements counted per category by
        ''' ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual.
        ''' </summary>
        Public Function ConsultarRequerimientosAsociadosACategoriaAndTipoAreaEnMonitoreoActual(ByVal idCategoriaBcp As Integer, ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Return daoTipoAreaMonitoreo.ConsultarRequerimientosAsociadosACategoriaPorTipoArea(idCategoriaBcp, idTipoArea, idMonitoreoBcp)
        End Function

        ''' <summary>
        ''' Marks the company's ValorarPeyRRTipoArea step of the MonitoreoBcp process. Both state
        ''' changes receive the same db, and the commit happens only after both calls return; a
        ''' failure in either one rolls back and rethrows.
        ''' </summary>
        Public Sub ActualizarEstadoPasoVerPEPorTipoArea(ByVal idEmpresa As Integer)
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Try
                db.BeginTran()
                ' The step is set to EN_PROGRESO first and TERMINADO second, so it passes through
                ' the in-progress state within the same transaction.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ValorarPeyRRTipoArea", EstadoPosible.EN_PROGRESO, db)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ValorarPeyRRTipoArea", EstadoPosible.TERMINADO, db)
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Pass-through listing the area types that have monitoring data for the company.
        ''' </summary>
        Public Function ConsultarTipoAreasQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsTipoAreaMonitoreo
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Return daoTipoAreaMonitoreo.ConsultarTipoAreasQueHanSidoMonitoreadas(idEmpresa)
        End Function

        ''' <summary>
        ''' Pass-through returning the monitoring history of one area type.
        ''' </summary>
        Public Function ConsultarHistoricoMonitoreosPorTipoArea(ByVal idTipoArea As Integer) As DsHistoricoMonitoreo
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Return daoTipoAreaMonitoreo.ConsultarHistoricoMonitoreosPorTipoArea(idTipoArea)
        End Function

        ''' <summary>
        ''' Computes exposure for every pair of selected category and selected area type and saves
        ''' each pair's factor. It then runs the two consolidations, which read those saved factors
        ''' back. With 3 categories and 4 area types, 12 factors are computed and saved before
        ''' either consolidation starts.
        ''' </summary>
        Public Sub CalcularExposicionARiesgoDeTipoAreaAndCategoria(ByVal idEmpresa As Integer, ByVal idMonitorioBcp As Integer)
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim gestorCategorias As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance
            ' The area types and categories iterated here are the same sets that the consolidation
            ' methods query again on their own.
            Dim dsTipoAreaSelec As DsTipoArea = daoTipoAreaMonitoreo.ConsultarTiposAreaSeleccionadasParaMonitoreo(idEmpresa, idMonitorioBcp)
            Dim dsCategorias As DsCategoriaBcp = gestorCategorias.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, idMonitorioBcp)
            Dim dsExpoRiesgo As DsTipoAreaMonitoreo
            ' One dataset is reused for every pair. GuardarFactorExposicionTipoAreaMonitoreo reads
            ' only its first row, so each pair's keys and value are written into row 0 before the
            ' save.
            Dim dsFactorRiesgo As DsTipoAreaMonitoreo = New DsTipoAreaMonitoreo
            Dim valorExpoRiesgoCategoria As Decimal = 0
            For Each categoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp
                For Each tipoArea As DsTipoArea.TblTipoAreaRow In dsTipoAreaSelec.TblTipoArea
                    ' The pair's exposure is computed in memory from the area type's requirements
                    ' and their weights in this category. Nothing is stored by this call.
                    dsExpoRiesgo = ConsultarExpoRiesgoDeTipoAreaPorCategoria(tipoArea.idTipoArea, categoria.idCategoriaBcp, idMonitorioBcp)
                    dsFactorRiesgo.TblTipoAreaMonitoreo.AddTblTipoAreaMonitoreoRow(dsFactorRiesgo.TblTipoAreaMonitoreo.NewTblTipoAreaMonitoreoRow)
                    dsFactorRiesgo.TblTipoAreaMonitoreo(0).idTipoArea = tipoArea.idTipoArea
                    dsFactorRiesgo.TblTipoAreaMonitoreo(0).idCategoriaBcp = categoria.idCategoriaBcp
                    dsFactorRiesgo.TblTipoAreaMonitoreo(0).idMonitoreoBcp = idMonitorioBcp
                    ' The computed total is copied from the first row of the result, which
                    ' ConsultarExpoRiesgoDeTipoAreaPorCategoria always fills with exactly one row.
                    dsFactorRiesgo.TblTipoAreaMonitoreo(0).valorExpoRiesgo = dsExpoRiesgo.TblTipoAreaMonitoreo(0).valorExpoRiesgo
                    ' Saved for each pair so that the totals read by the consolidation steps
                    ' include it. Repeated runs update the stored factor instead of adding a new
                    ' one.
                    GuardarFactorExposicionTipoAreaMonitoreo(dsFactorRiesgo)
                Next
            Next
            ' The area-type consolidation runs first and the category consolidation second. Both
            ' read factors saved by the loops above, so they must stay after the loops.
            CalcularConsolidadoExpoARiesgoDeTiposDeAreraSegunCategoria(idEmpresa, idMonitorioBcp)
            CalcularConsolidadoExpoARiesgoDeCategoriaSegunTipoArea(idEmpresa, idMonitorioBcp)
        End Sub

        ''' <summary>
        ''' For each selected category, this reads the category's total exposure across area types
        ''' and upserts it. It then writes each category's percentage of the grand sum and finally
        ''' assigns ranks from a descending query. All three passes use the same selected-category
        ''' list.
        ''' </summary>
        Protected Sub CalcularConsolidadoExpoARiesgoDeCategoriaSegunTipoArea(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo), IDaoCategoriaMonitoreo)
            Dim gestorCategorias As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance
            Dim totalFactorExpoRiesgo As Decimal
            Dim factorPonderacion As Decimal
            Dim totalFactoresExpoRiesgo As Decimal = 0
            Dim dsCategoriaBcpActualSelec As DsCategoriaBcp = gestorCategorias.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
            For Each rowCategoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoriaBcpActualSelec.TblCategoriaBcp
                ' The total is read from storage, which holds the factors saved per area type and
                ' category, rather than from an in-memory value.
                totalFactorExpoRiesgo = daoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea(rowCategoria.idCategoriaBcp, idMonitoreoBcp)
                ' Accumulates the grand sum that the second pass uses as its denominator. It must
                ' be complete before any percentage is computed.
                totalFactoresExpoRiesgo += totalFactorExpoRiesgo
                ' Upsert keyed on category and run: a count of 0 inserts, and anything else
                ' updates the stored total.
                Dim existeCategoriaTAMonitoreo As Integer = daoCategoriaMonitoreo.ContarCategoriaEnTablaExpoRiesgoCategoriaEnTipoArea(rowCategoria.idCategoriaBcp, idMonitoreoBcp)
                If existeCategoriaTAMonitoreo = 0 Then
                    daoCategoriaMonitoreo.GuardarExposicionRiesgosDelPlanPorCategoriaRiesgo(totalFactorExpoRiesgo, rowCategoria.idCategoriaBcp, idMonitoreoBcp)
                Else
                    daoCategoriaMonitoreo.ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgo(totalFactorExpoRiesgo, rowCategoria.idCategoriaBcp, idMonitoreoBcp)
                End If
            Next
            For Each rowCategoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoriaBcpActualSelec.TblCategoriaBcp
                'TOTAL EXPO RIESGO DE CATEGORIA SEL(SUMA DE TOTAL FACTOR EXPO RIESGO DE CATEGORIAS SEL)
                totalFactorExpoRiesgo = daoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea(rowCategoria.idCategoriaBcp, idMonitoreoBcp)
                ' The percentage needs the sum over all selected categories, so it is computed in
                ' a second pass, only after the first pass has finished summing. Totals of 12, 18
                ' and 30 sum to 60 and give 20, 30 and 50 percent. If the sum is zero, every
                ' weight is 0.
                If totalFactoresExpoRiesgo = 0 Then
                    factorPonderacion = 0
                Else
                    factorPonderacion = (totalFactorExpoRiesgo / totalFactoresExpoRiesgo) * 100
                End If
                ' The percentage is stored per category and run, separately from the total saved
                ' in the first pass.
                daoCategoriaMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgo(factorPonderacion, rowCategoria.idCategoriaBcp, idMonitoreoBcp)
            Next
            ' The rank order comes entirely from the DAO's descending sort. Equal values receive
            ' consecutive ranks in whatever order the query returns them.
            Dim dsRankingCategoria As DsCategoriaMonitoreoBcp = daoCategoriaMonitoreo.ConusltarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendente(idMonitoreoBcp)
            ' Ranks start at 1. Stored values of 50, 30 and 20 give ranks 1, 2 and 3.
            Dim ranking As Integer = 1
            For Each rankingCat As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsRankingCategoria.TblCategoriaMonitoreoBcp
                'Generación del Ranking de categorías en base al ndf (porcentaje obtenido)
                daoCategoriaMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgo(ranking, rankingCat.idCategoriaBcp, idMonitoreoBcp)
                ranking += 1
            Next
        End Sub

        ''' <summary>
        ''' For each selected area type, this sums its exposure across categories and upserts that
        ''' total. It also stores the total as the area's total factor. It then writes each area
        ''' type's percentage of the grand sum and assigns ranks from a descending query.
        ''' </summary>
        Protected Sub CalcularConsolidadoExpoARiesgoDeTiposDeAreraSegunCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo), IDaoCategoriaMonitoreo)
            Dim gestorCategorias As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance
            Dim gestorTipoArea As GestorTipoAreaMonitoreo = getInstance()
            Dim dsTiposArea As DsTipoArea = daoTipoAreaMonitoreo.ConsultarTiposAreaSeleccionadasParaMonitoreo(idEmpresa, idMonitoreoBcp)
            Dim totalFactorExpoRiesgo As Decimal
            Dim factorPonderacion As Decimal
            Dim totalFactoresExpoRiesgo As Decimal = 0
            For Each rowTipoArea As DsTipoArea.TblTipoAreaRow In dsTiposArea.TblTipoArea
                ' En tabla Tipo Area Monitoreo
                totalFactorExpoRiesgo = daoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorTipoAreaSegunCategorias(rowTipoArea.idTipoArea, idMonitoreoBcp)
                ' Builds the grand sum over all selected area types for the percentage pass below.
                totalFactoresExpoRiesgo += totalFactorExpoRiesgo
                ' Upsert keyed on area type and run: a count of 0 inserts the total, and anything
                ' else updates it.
                Dim existeTipoAreaTAMonitoreo As Integer = daoTipoAreaMonitoreo.ContarTipoAreaEnTablaExpoRiesgoTipoArea(rowTipoArea.idTipoArea, idMonitoreoBcp)
                If existeTipoAreaTAMonitoreo = 0 Then
                    daoTipoAreaMonitoreo.GuardarExposicionRiesgosDelPlanPorTipoArea(totalFactorExpoRiesgo, rowTipoArea.idTipoArea, idMonitoreoBcp) 'TipoareaMonitoreo
                Else
                    daoTipoAreaMonitoreo.ActualizarExposicionRiesgosDelPlanPorTipoArea(totalFactorExpoRiesgo, rowTipoArea.idTipoArea, idMonitoreoBcp) 'TipoareaMonitoreo
                End If
                ' The same total is also written through GuardarTotalFactorExpoRiesgoPorTipoArea.
                ' GuardarValorTotalExpoRiesgoPorTipoArea writes through the same DAO method, using
                ' a value from ObtenerTotalExpoRiesgoPorTipoArea.
                daoTipoAreaMonitoreo.GuardarTotalFactorExpoRiesgoPorTipoArea(rowTipoArea.idTipoArea, idMonitoreoBcp, totalFactorExpoRiesgo)
            Next
            ' Ponderacion
            For Each rowTipoArea As DsTipoArea.TblTipoAreaRow In dsTiposArea.TblTipoArea
                ' The numerator is read from the DAO again instead of being kept from the first
                ' pass.
                totalFactorExpoRiesgo = daoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorTipoAreaSegunCategorias(rowTipoArea.idTipoArea, idMonitoreoBcp) 'TIPO AREA
                ' The percentage is computed after the first pass has completed the sum. Totals of
                ' 5, 15 and 30 sum to 50 and give 10, 30 and 60 percent. A zero sum gives 0.
                If totalFactoresExpoRiesgo = 0 Then
                    factorPonderacion = 0
                Else
                    factorPonderacion = (totalFactorExpoRiesgo / totalFactoresExpoRiesgo) * 100
                End If
                ' The percentage is stored per area type and run. The values across all selected
                ' area types add up to 100 whenever the grand sum is not zero.
                daoTipoAreaMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorTipoArea(factorPonderacion, rowTipoArea.idTipoArea, idMonitoreoBcp) 'TipoareaMonitoreo
            Next

            ' The ranking pass reads the stored exposure for the run in descending order. The
            ' first row gets rank 1, the second gets rank 2, and so on.
            Dim dsTipoAreaMonitoreoRanking As DsTipoAreaMonitoreo = daoTipoAreaMonitoreo.ConsultarExposicionRiesgosDelPlanPorTipoAreaDescendente(idMonitoreoBcp)
            Dim ranking As Integer = 1

            For Each rowTipoAreaMonitoreo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In dsTipoAreaMonitoreoRanking.TblTipoAreaMonitoreo
                daoTipoAreaMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorTipoArea(ranking, rowTipoAreaMonitoreo.idTipoArea, idMonitoreoBcp) 'TipoareaMonitoreo
                ranking += 1
            Next
        End Sub

        ''' <summary>
        ''' Computes one area type's exposure for one category. For each requirement linked to the
        ''' area type in the run, it multiplies the average answer value by the requirement's
        ''' category weight divided by 100, and it sums the products. Averages 4 and 2 with weights
        ''' 25 and 50 give 4 × 0.25 + 2 × 0.5 = 2. The result is returned as a single row and
        ''' nothing is saved.
        ''' </summary>
        Public Function ConsultarExpoRiesgoDeTipoAreaPorCategoria(ByVal idTipoArea As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo), IDaoCategoriaMonitoreo)
            Dim dsReqCategoriaPesoMonitoreo As DsRequerimientoCategoria
            Dim dsResultado As New DsTipoAreaMonitoreo
            ' The requirement list depends only on the area type and run. The category affects the
            ' result only through the weight looked up for each requirement.
            Dim dsReqCategoriaBcpConValorRta As DsRequerimientoCategoria = daoTipoAreaMonitoreo.ConsultarRequerimientosAndValoresRtaAsociadosATipoArea(idTipoArea, idMonitoreoBcp)
            Dim idRequerimiento As Integer
            Dim pesoCategoria As Decimal
            Dim valorExpoRiesgo As Decimal
            ' Uses the Decimal default of 0, so an area type with no linked requirements yields an
            ' exposure of 0.
            Dim valorTotalFactorRiesgoPorTipoArea As Decimal
            Dim valorRtaTotal As Decimal
            For Each reqCategoria As DsRequerimientoCategoria.TblRequerimientoCategoriaRow In dsReqCategoriaBcpConValorRta.TblRequerimientoCategoria
                idRequerimiento = reqCategoria.idRequerimientoBcp
                valorRtaTotal = reqCategoria.promedioValorRta
                ' The weight lookup is expected to return a row. An empty result makes the index
                ' access on the next line throw.
                dsReqCategoriaPesoMonitoreo = daoCategoriaMonitoreo.ConsultarPesoRequerimientoPorCategoria(idRequerimiento, idCategoriaBcp)
                If dsReqCategoriaPesoMonitoreo.TblRequerimientoCategoria(0).IspesoCategoriaNull Then
                    ' Nothing assigned to a Decimal is 0, so a requirement with no weight in this
                    ' category adds 0 to the sum.
                    pesoCategoria = Nothing 'EN CASO QUE NO EXISTA UN PESO CATEGORIA PARA UN REQUERIMIENTO ASOCIADO A UNA CTAEGORIA
                Else
                    ' Weights are stored as percentages: a stored 40 becomes 0.4.
                    pesoCategoria = dsReqCategoriaPesoMonitoreo.TblRequerimientoCategoria(0).pesoCategoria / 100
                End If
                ' With an average answer of 3 and a weight of 0.4, the product is 1.2, and it is
                ' added to the area type's running total.
                valorExpoRiesgo = pesoCategoria * valorRtaTotal
                valorTotalFactorRiesgoPorTipoArea += valorExpoRiesgo
            Next
            ' Exactly one row is created, and it carries the keys and sum that
            ' CalcularExposicionARiesgoDeTipoAreaAndCategoria copies into the row it saves.
            dsResultado.TblTipoAreaMonitoreo.AddTblTipoAreaMonitoreoRow(dsResultado.TblTipoAreaMonitoreo.NewTblTipoAreaMonitoreoRow)
            dsResultado.TblTipoAreaMonitoreo(0).idTipoArea = idTipoArea
            dsResultado.TblTipoAreaMonitoreo(0).idCategoriaBcp = idCategoriaBcp
            dsResultado.TblTipoAreaMonitoreo(0).valorExpoRiesgo = valorTotalFactorRiesgoPorTipoArea
            dsResultado.TblTipoAreaMonitoreo(0).idMonitoreoBcp = idMonitoreoBcp
            Return dsResultado
        End Function

        ''' <summary>
        ''' Upserts the factor for the area type, category and run taken from the dataset's first
        ''' row. It inserts when the existence check returns 0 and updates otherwise, so
        ''' recalculating a run overwrites the stored factors.
        ''' </summary>
        Protected Sub GuardarFactorExposicionTipoAreaMonitoreo(ByVal factoresExposicionRiesgo As DsTipoAreaMonitoreo)
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim existeFactor As Integer = daoTipoAreaMonitoreo.ConsultarSiExisteFactorRiesgoDeTipoAreaAndCategoria(factoresExposicionRiesgo.TblTipoAreaMonitoreo(0).idTipoArea, factoresExposicionRiesgo.TblTipoAreaMonitoreo(0).idCategoriaBcp, factoresExposicionRiesgo.TblTipoAreaMonitoreo(0).idMonitoreoBcp)
            If existeFactor = 0 Then
                daoTipoAreaMonitoreo.GuardarFactorExpoRiesgoDeTipoAreaAndCategoria(factoresExposicionRiesgo.TblTipoAreaMonitoreo(0))
            Else
                daoTipoAreaMonitoreo.ActualizarFactorExpoRiesgoDeTipoAreaAndCategoria(factoresExposicionRiesgo.TblTipoAreaMonitoreo(0))
            End If
        End Sub

        ''' <summary>
        ''' Pass-through to the same query that the calculation methods use to decide which area
        ''' types they process.
        ''' </summary>
        Public Function ConsultarTiposAreaSeleccionadasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoArea
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Return daoTipoAreaMonitoreo.ConsultarTiposAreaSeleccionadasParaMonitoreo(idEmpresa, idMonitoreoBcp)
        End Function

        ''' <summary>
        ''' Marks the company's ExpPorTipoArea step of the MonitoreoBcp process as EN_PROGRESO and
        ''' then TERMINADO. The commit happens only after both calls return; a failure in either one
        ''' rolls back and rethrows, and the connection is closed in every case.
        ''' </summary>
        Public Sub ActualizarEstadoPasoVerExpoRiesgoPorTipoArea(ByVal idEmpresa As Integer)
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Try
                db.BeginTran()
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ExpPorTipoArea", EstadoPosible.EN_PROGRESO, db)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ExpPorTipoArea", EstadoPosible.TERMINADO, db)
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Recomputes one area type's total exposure with ObtenerTotalExpoRiesgoPorTipoArea and
        ''' writes it through the same DAO method the area-type consolidation uses for its totals.
        ''' </summary>
        Public Sub GuardarValorTotalExpoRiesgoPorTipoArea(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer)

            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim valorExpoRiesgoTipoArea As Decimal = daoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorTipoArea(idTipoArea, idMonitoreoBcp)
            daoTipoAreaMonitoreo.GuardarTotalFactorExpoRiesgoPorTipoArea(idTipoArea, idMonitoreoBcp, valorExpoRiesgoTipoArea)
        End Sub

        ''' <summary>
        ''' Pass-through read of the area-type exposure ranking for the run.
        ''' </summary>
        Public Function ConsultarRankingExpoRiesgoPorTipoAreaEnMonitoreoActual(ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Return daoTipoAreaMonitoreo.ConsultarRankingExpoRiesgoPorTipoAreaEnMonitoreoActual(idMonitoreoBcp)
        End Function

        ''' <summary>
        ''' Pass-through returning the exposure history of one area type across monitoring runs.
        ''' </summary>
        Public Function ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea(ByVal idTipoArea As Integer) As DsHistoricoMonitoreo
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Return daoTipoAreaMonitoreo.ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea(idTipoArea)
        End Function
        ''' <summary>
        ''' Pass-through read of one area type's exposure percentage for the run.
        ''' </summary>
        Public Function ObtenerPonderacionExpoRiesgoPorTipoSegunCategorias(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Return daoTipoAreaMonitoreo.ObtenerPonderacionExpoRiesgoPorTipoSegunCategorias(idTipoArea, idMonitoreoBcp)
        End Function
        ''' <summary>
        ''' Pass-through read of one area type's exposure rank for the run.
        ''' </summary>
        Public Function ObtenerRankingExpoRiesgoPorTipoSegunCategorias(ByVal idTipoArea As Integer, ByVal idMonitoreoBcp As Integer) As Integer
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Return daoTipoAreaMonitoreo.ObtenerRankingExpoRiesgoPorTipoSegunCategorias(idTipoArea, idMonitoreoBcp)
        End Function
        ''' <summary>
        ''' For one area type, this computes and saves the exposure of every requirement for every
        ''' selected category. It then consolidates per requirement and per category within that
        ''' area type, and both consolidations read the factors saved in the loop. The returned
        ''' dataset is not needed, because ConsultarExpoRiesgoDeRequerimientosPorTipoArea saves each
        ''' factor itself.
        ''' </summary>
        Public Sub CalcularExposicionARiesgoDeRequerimientosPorTipoArea(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer)
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim gestorCategorias As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance
            Dim dsCategoriaBcpActualSelec As DsCategoriaBcp = gestorCategorias.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
            Dim dsFactorRiesgo As DsTipoAreaMonitoreo = New DsTipoAreaMonitoreo
            Dim valorExpoRiesgoCategoria As Decimal = 0
            Dim dsExpoRiesgo As DsTipoAreaMonitoreo
            For Each categoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoriaBcpActualSelec.TblCategoriaBcp
                dsExpoRiesgo = ConsultarExpoRiesgoDeRequerimientosPorTipoArea(idTipoArea, categoria.idCategoriaBcp, idMonitoreoBcp)
            Next
            ' The requirement consolidation runs before the category consolidation. Both must come
            ' after the loop has saved every factor for this area type.
            CalcularConsolidadoExpoARiesgoDeRequerimientosPorTipoAreas(idEmpresa, idMonitoreoBcp, idTipoArea)
            CalcularConsolidadoExpoARiesgoDeReqPorTipoAreasAndCategorias(idEmpresa, idMonitoreoBcp, idTipoArea)
        End Sub

        ''' <summary>
        ''' For one area type and category, this computes each requirement's exposure as its average
        ''' answer value times its category weight divided by 100. Each factor is saved immediately,
        ''' whereas ConsultarExpoRiesgoDeTipoAreaPorCategoria only sums the products. An average of
        ''' 3 with a weight of 20 gives 0.6 for that requirement.
        ''' </summary>
        Public Function ConsultarExpoRiesgoDeRequerimientosPorTipoArea(ByVal idTipoArea As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsTipoAreaMonitoreo
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo), IDaoCategoriaMonitoreo)
            Dim dsReqCategoriaPesoMonitoreo As DsRequerimientoCategoria
            Dim dsResultado As New DsTipoAreaMonitoreo
            ' These are the same requirements and average answer values that the area-type
            ' calculation uses. Here they are kept per requirement instead of being summed.
            Dim dsReqCategoriaBcpConValorRta As DsRequerimientoCategoria = daoTipoAreaMonitoreo.ConsultarRequerimientosAndValoresRtaAsociadosATipoArea(idTipoArea, idMonitoreoBcp)
            Dim idRequerimiento As Integer
            Dim pesoCategoria As Decimal
            Dim valorExpoRiesgo As Decimal
            Dim valorRtaTotal As Decimal
            For Each reqCategoria As DsRequerimientoCategoria.TblRequerimientoCategoriaRow In dsReqCategoriaBcpConValorRta.TblRequerimientoCategoria
                idRequerimiento = reqCategoria.idRequerimientoBcp
                valorRtaTotal = reqCategoria.promedioValorRta
                dsReqCategoriaPesoMonitoreo = daoCategoriaMonitoreo.ConsultarPesoRequerimientoPorCategoria(idRequerimiento, idCategoriaBcp)
                If dsReqCategoriaPesoMonitoreo.TblRequerimientoCategoria(0).IspesoCategoriaNull Then
                    ' Nothing becomes 0 for a Decimal, so a requirement without a weight in this
                    ' category is still saved, with a factor of 0.
                    pesoCategoria = Nothing 'EN CASO QUE NO EXISTA UN PESO CATEGORIA PARA UN REQUERIMIENTO ASOCIADO A UNA CTAEGORIA
                Else
                    pesoCategoria = dsReqCategoriaPesoMonitoreo.TblRequerimientoCategoria(0).pesoCategoria / 100
                End If
                valorExpoRiesgo = pesoCategoria * valorRtaTotal
                ' The requirement's values are written into the first row of the table, and that
                ' row is passed to the save before the next requirement is processed.
                dsResultado.TblTipoAreaMonitoreo.AddTblTipoAreaMonitoreoRow(dsResultado.TblTipoAreaMonitoreo.NewTblTipoAreaMonitoreoRow)
                dsResultado.TblTipoAreaMonitoreo(0).idTipoArea = idTipoArea
                dsResultado.TblTipoAreaMonitoreo(0).idCategoriaBcp = idCategoriaBcp
                dsResultado.TblTipoAreaMonitoreo(0).valorExpoRiesgo = valorExpoRiesgo
                dsResultado.TblTipoAreaMonitoreo(0).idMonitoreoBcp = idMonitoreoBcp
                dsResultado.TblTipoAreaMonitoreo(0).idRequerimientoBcp = idRequerimiento
                ' Saving inside the loop means every requirement's factor for this category is
                ' stored before the consolidation steps read totals back.
                GuardarFactorExposicionRequerimientosPorTipoArea(dsResultado.TblTipoAreaMonitoreo(0))
            Next
            Return dsResultado
        End Function

        ''' <summary>
        ''' Upserts one requirement's factor using the keys carried by the row. The existence check
        ''' receives the whole row, an insert happens when the check returns 0, and an update
        ''' happens otherwise.
        ''' </summary>
        Protected Sub GuardarFactorExposicionRequerimientosPorTipoArea(ByVal factoresExposicionRiesgo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow)
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim existeFactor As Integer = daoTipoAreaMonitoreo.ConsultarSiExisteFactorRiesgoDeRequerimientoPorTipoArea(factoresExposicionRiesgo)
            If existeFactor = 0 Then
                daoTipoAreaMonitoreo.GuardarFactorExpoRiesgoDeRequerimientoPorTipoArea(factoresExposicionRiesgo)
            Else
                daoTipoAreaMonitoreo.ActualizarFactorExpoRiesgoDeRequerimientoPorTipoArea(factoresExposicionRiesgo)
            End If
        End Sub

        ''' <summary>
        ''' Within one area type, this sums the requirement exposure for each selected category and
        ''' upserts it. It then writes each category's percentage of the grand sum and ranks the
        ''' categories for that area type and run.
        ''' </summary>
        Protected Sub CalcularConsolidadoExpoARiesgoDeReqPorTipoAreasAndCategorias(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer)
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo), IDaoCategoriaMonitoreo)
            Dim gestorCategorias As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance
            Dim totalFactorExpoRiesgo As Decimal
            Dim factorPonderacion As Decimal
            Dim totalFactoresExpoRiesgo As Decimal = 0
            Dim dsCategoriaBcpActualSelec As DsCategoriaBcp = gestorCategorias.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
            For Each rowCategoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoriaBcpActualSelec.TblCategoriaBcp
                'TOTAL EXPO RIESGO DE CATEGORIAS SEL(SUMA DE TOTAL FACTOR EXPO RIESGO DE CATEGORIAS SEL)
                totalFactorExpoRiesgo = daoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeTipoArea(rowCategoria.idCategoriaBcp, idMonitoreoBcp, idTipoArea)
                ' The grand sum covers only the selected categories of this area type, so
                ' percentages are relative within the area type.
                totalFactoresExpoRiesgo += totalFactorExpoRiesgo
                ' Upsert keyed on category, run and area type: a count of 0 inserts, and anything
                ' else updates.
                Dim existeCategoriaTAMonitoreo As Integer = daoTipoAreaMonitoreo.ContarCategoriaEnTablaExpoRiesgoReqCategoriaEnTipoArea(rowCategoria.idCategoriaBcp, idMonitoreoBcp, idTipoArea)
                If existeCategoriaTAMonitoreo = 0 Then
                    daoTipoAreaMonitoreo.GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea(totalFactorExpoRiesgo, rowCategoria.idCategoriaBcp, idMonitoreoBcp, idTipoArea)
                Else
                    daoTipoAreaMonitoreo.ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea(totalFactorExpoRiesgo, rowCategoria.idCategoriaBcp, idMonitoreoBcp, idTipoArea)
                End If
            Next
            For Each rowCategoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoriaBcpActualSelec.TblCategoriaBcp
                'TOTAL EXPO RIESGO DE CATEGORIA SEL(SUMA DE TOTAL FACTOR EXPO RIESGO DE CATEGORIAS SEL)
                totalFactorExpoRiesgo = daoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeTipoArea(rowCategoria.idCategoriaBcp, idMonitoreoBcp, idTipoArea)
                ' Requires the sum from the first pass, hence the second loop. A zero sum gives 0.
                If totalFactoresExpoRiesgo = 0 Then
                    factorPonderacion = 0
                Else
                    factorPonderacion = (totalFactorExpoRiesgo / totalFactoresExpoRiesgo) * 100
                End If
                ' The percentage is written through the category DAO, while the totals above go
                ' through the area-type DAO.
                daoCategoriaMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqAsociadosATipoArea(factorPonderacion, rowCategoria.idCategoriaBcp, idMonitoreoBcp, idTipoArea)
            Next
            ' The ranking is scoped to the run and this area type, so each area type gets its own
            ' ranks starting at 1.
            Dim dsRankingCategoria As DsCategoriaMonitoreoBcp = daoCategoriaMonitoreo.ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteSegunReqAsociadosATipoArea(idMonitoreoBcp, idTipoArea)
            Dim ranking As Integer = 1
            For Each rankingCat As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsRankingCategoria.TblCategoriaMonitoreoBcp
                'Generación del Ranking de categorías en base al ndf (porcentaje obtenido)
                daoCategoriaMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeTipoArea(ranking, rankingCat.idCategoriaBcp, idMonitoreoBcp, idTipoArea)
                ranking += 1
            Next
        End Sub

        ''' <summary>
        ''' For one area type, consolidates exposure by requirement: a total per
        ''' requirement, its percentage of the sum of all requirements, and a rank.
        ''' </summary>
        Protected Sub CalcularConsolidadoExpoARiesgoDeRequerimientosPorTipoAreas(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer)
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo), IDaoCategoriaMonitoreo)
            Dim existeReqMonitoreo As Integer
            Dim gestorCategorias As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance
            Dim totalFactorExpoRiesgo As Decimal
            Dim factorPonderacion As Decimal
            Dim totalFactoresExpoRiesgo As Decimal = 0
            ' Lists the requirements linked to the area type in the run. Both passes and the
            ' ranking work on this list, so an empty list writes nothing and leaves the grand sum
            ' at 0.
            Dim dsRequerimientos As DsRequerimientoBcp = daoTipoAreaMonitoreo.ConsultarRequerimientosAsociadosATipoArea(idMonitoreoBcp, idTipoArea)
            For Each row As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimientos.TblRequerimientoBcp
                ' This requirement's total across categories for this area type and run is read
                ' from storage.
                totalFactorExpoRiesgo = daoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorReqDeTipoAreaSegunCategoria(row.idRequerimientoBcp, idMonitoreoBcp, idTipoArea)
                ' Accumulates the denominator for the percentage pass below.
                totalFactoresExpoRiesgo += totalFactorExpoRiesgo
                ' Upsert keyed on run, area type and requirement: a count of 0 inserts the total,
                ' and anything else updates it.
                existeReqMonitoreo = daoTipoAreaMonitoreo.ContarRequerimientoEnTablaExpoRiesgoRequerimientoEnTipoArea(idMonitoreoBcp, idTipoArea, row.idRequerimientoBcp)
                If existeReqMonitoreo = 0 Then
                    daoTipoAreaMonitoreo.GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoATipoArea(totalFactorExpoRiesgo, row.idRequerimientoBcp, idMonitoreoBcp, idTipoArea)
                Else
                    daoTipoAreaMonitoreo.ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoATipoArea(totalFactorExpoRiesgo, row.idRequerimientoBcp, idMonitoreoBcp, idTipoArea)
                End If
            Next
            'PONDERACION(TOTAL FACTOR EXPO RIESGO DE REQ SEL / totalFactoresExpoRiesgo * 100)
            For Each row As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimientos.TblRequerimientoBcp
                ' The denominator is the sum of
                ' ObtenerTotalExpoRiesgoPorReqDeTipoAreaSegunCategoria from the pass above. Each
                ' numerator is read here with
                ' ObtenerTotalExpoRiesgoPorRequerimientoDeTipoAreaSegunCategorias. A zero sum
                ' gives 0.
                totalFactorExpoRiesgo = daoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorRequerimientoDeTipoAreaSegunCategorias(row.idRequerimientoBcp, idMonitoreoBcp, idTipoArea)
                If totalFactoresExpoRiesgo = 0 Then
                    factorPonderacion = 0
                Else
                    factorPonderacion = (totalFactorExpoRiesgo / totalFactoresExpoRiesgo) * 100
                End If
                ' Each requirement's percentage is stored for this run and area type.
                daoTipoAreaMonitoreo.GuardarPonderacionExposicionRiesgosDelPlanPorArea(factorPonderacion, row.idRequerimientoBcp, idMonitoreoBcp, idTipoArea)
            Next
            'RANKING
            Dim dsReqRanking As DsRequerimientoBcp = daoTipoAreaMonitoreo.ConsultarExposicionRiesgosDelPlanPorRequerimientoDeTipoAreaDescendente(idMonitoreoBcp, idTipoArea)
            ' Ranks follow the DAO's descending order for this run and area type, starting at 1.
            ' Stored totals of 9, 6 and 3 give ranks 1, 2 and 3.
            Dim ranking As Integer = 1
            For Each rankingReq As DsRequerimientoBcp.TblRequerimientoBcpRow In dsReqRanking.TblRequerimientoBcp
                daoTipoAreaMonitoreo.GuardarRankingExposicionRiesgosDelPlanPorReqDeTipoArea(ranking, rankingReq.idRequerimientoBcp, idMonitoreoBcp, idTipoArea)
                ranking += 1
            Next
        End Sub

        ''' <summary>
        ''' Pass-through to the same requirement list that the requirement consolidation iterates
        ''' for this area type and run.
        ''' </summary>
        Public Function ConsultarRequerimientosAsociadosATipoArea(ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As DsRequerimientoBcp
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Return daoTipoAreaMonitoreo.ConsultarRequerimientosAsociadosATipoArea(idMonitoreoBcp, idTipoArea)
        End Function

        ''' <summary>
        ''' Pass-through read of one requirement's stored exposure for one category within an area
        ''' type and run.
        ''' </summary>
        Public Function ConsultarExpoRiesgoDeRequerimientoPorCategoria(ByVal idRequerimientoBcp As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As DsTipoAreaMonitoreo
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Return daoTipoAreaMonitoreo.ConsultarExpoRiesgoDeRequerimientoPorCategoria(idRequerimientoBcp, idCategoriaBcp, idMonitoreoBcp, idTipoArea)
        End Function

        ''' <summary>
        ''' Pass-through read of a requirement's exposure percentage within its area type and run.
        ''' </summary>
        Public Function ObtenerPonderacionExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(ByVal idRequerimiento As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Decimal
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Return daoTipoAreaMonitoreo.ObtenerPonderacionExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(idRequerimiento, idMonitoreoBcp, idTipoArea)
        End Function
        ''' <summary>
        ''' Pass-through read of a requirement's exposure rank within its area type and run.
        ''' </summary>
        Public Function ObtenerRankingExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer) As Integer
            Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
            Return daoTipoAreaMonitoreo.ObtenerRankingExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(idRequerimientoBcp, idMonitoreoBcp, idTipoArea)
        End Function
#End Region
    End Class
End Namespace
