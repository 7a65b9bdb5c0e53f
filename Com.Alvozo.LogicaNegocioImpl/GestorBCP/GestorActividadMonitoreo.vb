Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.Core.MaquinaDeEstados

Namespace GestorBCP
''' <summary>
''' Stateless service reached through getInstance. Every method fetches its DAOs from
''' LocalizadorAccesoDatos on each call, so no DAO reference or query result is carried from one
''' call to the next.
''' </summary>
Public Class GestorActividadMonitoreo

    ''' <summary>
    ''' Private so that code outside the class can only obtain the object through getInstance.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Shared holder of the single instance; it stays Nothing until the first getInstance call
    ''' creates it.
    ''' </summary>
    Private Shared instance As GestorActividadMonitoreo = Nothing

    ''' <summary>
    ''' Creates the instance on first use and returns that same object on every later call, so all
    ''' callers share one GestorActividadMonitoreo.
    ''' </summary>
    Public Shared Function getInstance() As GestorActividadMonitoreo
        If IsNothing(instance) Then
            instance = New GestorActividadMonitoreo()
        End If
        Return instance
    End Function

    '15. CÓDIGO PEyRR - promedios
    Public Sub CalcularPromedioPEyRRParaHistoricoPorActividadClave(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        ' Handles each critical activity selected for this company and monitoring. It takes the
        ' activity's averaged existing protection from the current monitoring, derives residual
        ' risk as its complement to 100, and maps the protection percentage to an entry of the
        ' company's protection scale. It then inserts or updates the activity-monitoring record
        ' with the three values. Example: an average protection of 72.5 gives a residual risk of
        ' 27.5, and the scale entry matching 72.5 supplies idProteccionEmpresaMonitoreo.
        Dim TblActividadMonitoreo As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim idActividadClave, conteo, idProtExistenteRiesgoResidual As Integer
        Dim porcentajePeyRr, porcentajeRr As Decimal
        Dim dsProtExistenteRiesgoResidual As DsProteccionRiesgo

        Dim dao As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)

        Dim database2 As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The activity list is read before BeginTran. An empty list still opens a transaction,
        ' writes nothing and commits it.
        Dim listTblActividadesCriticasDeEmpresa As DsActividadCritica = TblActividadMonitoreo.ConsultarActividadesSeleccionadasParaMonitoreo(idEmpresa, idMonitoreoBcp)

        Try
            ' Every insert and update for the whole batch shares this transaction. One failing
            ' activity rolls back the rows written for all the others in this call, and the
            ' exception is rethrown to the caller.
            database2.BeginTran()

            For Each drActividadCritica As DsActividadCritica.TblActividadCriticaRow In listTblActividadesCriticasDeEmpresa.TblActividadCritica
                Dim dsPyR As DsActividadMonitoreo

                idActividadClave = drActividadCritica.idActividadCritica

                'A partir de los requerimientos y categorias del monitoreo actual
                dsPyR = TblActividadMonitoreo.CalcularValorPromedioDeProteccionExistentePorActividadClaveEnMonitoreo(idActividadClave, idMonitoreoBcp, database2)

                ' Only the first row of the averaged result is read. An empty result raises an
                ' exception here, and the Catch turns it into a rollback of the whole batch.
                porcentajePeyRr = Convert.ToDecimal(dsPyR.TblActividadMonitoreo(0).proteccionExistente)
                ' Residual risk is the complement of existing protection on a 0 to 100 scale. For
                ' example, 80 percent protection leaves 20 percent residual risk.
                porcentajeRr = 100 - porcentajePeyRr
                ' Finds the company's protection-scale entry that covers this percentage and takes
                ' idProteccionEmpresa from the first returned row. An empty lookup fails the batch
                ' the same way an empty average does.
                dsProtExistenteRiesgoResidual = dao.ConsultarIdProteccionEmpresaPorPorcentajePE(porcentajePeyRr, idEmpresa)
                'Se invoca el nombre del escalafon elegido por el usuario
                idProtExistenteRiesgoResidual = dsProtExistenteRiesgoResidual.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

                ' A fresh one-row dataset is built for each activity, so each insert or update
                ' receives a row holding only this activity's keys and values.
                Dim dsAct As DsActividadMonitoreo = New DsActividadMonitoreo
                dsAct.TblActividadMonitoreo.AddTblActividadMonitoreoRow(dsAct.TblActividadMonitoreo.NewTblActividadMonitoreoRow)
                dsAct.TblActividadMonitoreo(0).idActividadCritica = idActividadClave
                dsAct.TblActividadMonitoreo(0).idMonitoreoBcp = idMonitoreoBcp

                dsAct.TblActividadMonitoreo(0).idProteccionEmpresaMonitoreo = idProtExistenteRiesgoResidual
                dsAct.TblActividadMonitoreo(0).proteccionExistenteMonitoreo = porcentajePeyRr
                dsAct.TblActividadMonitoreo(0).riesgoResidualMonitoreo = porcentajeRr

                ' The count of existing records for this activity and monitoring decides between
                ' insert and update. Rerunning the calculation therefore overwrites the previous
                ' figures instead of adding a second record.
                conteo = TblActividadMonitoreo.ContarActividadAndMonitoreoEnActividadMonitoreoBcp(idActividadClave, idMonitoreoBcp, database2)

                If (conteo = 0) Then
                    TblActividadMonitoreo.InsertarProteccionExistentePorActividadEnMonitoreoActual(dsAct.TblActividadMonitoreo.Item(0), database2)
                Else
                    TblActividadMonitoreo.ActualizarProteccionExistentePorActividadEnMonitoreoActual(dsAct.TblActividadMonitoreo.Item(0), database2)
                End If
            Next

            ' Commits only after every selected activity has been processed.
            database2.CommitTran()

        Catch ex As Exception
            database2.RollbackTran()
            Throw ex
        Finally
            ' The connection is closed on both the success path and the failure path.
            database2.Close()
        End Try
    End Sub

    '15. CÓDIGO PEyRR
    Public Function ConsultarProteccionExistenteDeActividadesClaveEnMonitoreoActual(
      ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer
    ) As DsActividadMonitoreo

        ' Returns the DAO's protection rows for the key activities in this monitoring. Each row is
        ' enriched with how many areas and how many categories its activity has in the same
        ' monitoring.
        Dim daoActividadMonitoreo As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim dsProtExPeR As DsActividadMonitoreo = daoActividadMonitoreo.ConsultarProteccionExtenteDeActividadesClaveEnMonitoreoActual(idEmpresa, idMonitoreoBcp)

        Dim idActividadCritica, totalAreas, totalCategorias As Integer
        Dim dsCategorias As DsCategoriaMonitoreoBcp
        For Each drProtExPeR As DsActividadMonitoreo.TblActividadMonitoreoRow In dsProtExPeR.TblActividadMonitoreo
            idActividadCritica = drProtExPeR.idActividadCritica
            ' Areas arrive from the DAO as a ready count, while categories arrive as rows that are
            ' counted here through the table's Count.
            totalAreas = daoActividadMonitoreo.ContarNumeroDeAreasAsociadasPorActividad(idActividadCritica, idMonitoreoBcp)
            dsCategorias = daoActividadMonitoreo.ConsultarNumeroDeCategoriasAsociadasPorActividad(idActividadCritica, idMonitoreoBcp)
            totalCategorias = dsCategorias.TblCategoriaMonitoreoBcp.Count
            ' Zero counts are skipped. A row whose activity has no areas or no categories keeps
            ' whatever totalAreas or totalCategorias value the DAO query already placed in it.
            If totalAreas <> 0 Then
                drProtExPeR.totalAreas = totalAreas
            End If
            If totalCategorias <> 0 Then
                drProtExPeR.totalCategorias = totalCategorias
            End If
        Next
        Return dsProtExPeR
    End Function

    'Actualiza el estado del paso en la maquina de estados del monitoreoBcp.
    '15.Código. Codificar el servicio y actualizar el estado de la máquina de estados.
    Public Sub ActualizarEstadoPasoVerPEPorActividadClave(ByVal idEmpresa As Integer)
        ' Both state changes run in one transaction. The step either ends as Completada, or on
        ' error neither change is kept, so it is never left recorded only as EnEjecucion by this
        ' method.
        Dim Db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            Db.BeginTran()
            ' The instance is identified by company, the MonitoreoBcp process and the
            ' ValorarPeyRrEscenario step. The step reaches Completada by way of EnEjecucion, in
            ' that order.
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ValorarPeyRrEscenario", EstadoPosible.EnEjecucion, Db)
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ValorarPeyRrEscenario", EstadoPosible.Completada, Db)
            Db.CommitTran()
        Catch ex As Exception
            Db.RollbackTran()
            Throw ex
        Finally
            Db.Close()
        End Try
    End Sub

    '15. CÓDIGO PEyRR- Areas
    'Optiene los las areas asociadas a actividades clave que fueron seleccionadas para ser monitoreadas 
    Public Function ConsultarProteccionExistenteDeAreasPorActividadEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
        ' Loads the protection rows per area for one key activity. For each area it counts the
        ' requirements linked to that area within this activity and monitoring and stores that
        ' count in totalRequerimientos.
        Dim daoActividadMonitoreo As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim dsProtExAreasPeR As DsActividadMonitoreo = daoActividadMonitoreo.ConsultarProteccionExistenteDeAreasPorActividadClaveEnMonitoreoActual(idActividadCritica, idMonitoreoBcp)
        Dim idArea, totalRequerimientosAsociadosArea As Integer
        Dim dsRequerimientosAsociadoAreas As DsRequerimientoBcp

        For Each drProtExAreasPeR As DsActividadMonitoreo.TblActividadMonitoreoRow In dsProtExAreasPeR.TblActividadMonitoreo
            idArea = drProtExAreasPeR.idArea

            ' Uses the same DAO query as
            ' ConsultarRequerimientosAsociadosAreaPorActividadDelMonitoreoActual. The count stored
            ' here therefore matches the list that method returns for the same area.
            dsRequerimientosAsociadoAreas = daoActividadMonitoreo.ConsultarRequerimientosAsociadosAreaPorActividad(idActividadCritica, idArea, idMonitoreoBcp)
            totalRequerimientosAsociadosArea = dsRequerimientosAsociadoAreas.TblRequerimientoBcp.Count
            ' Areas with no linked requirements are skipped, leaving totalRequerimientos as the
            ' DAO returned it.
            If totalRequerimientosAsociadosArea <> 0 Then
                drProtExAreasPeR.totalRequerimientos = totalRequerimientosAsociadosArea
            End If
        Next

        Return dsProtExAreasPeR
    End Function

    '15. CÓDIGO PEyRR- Areas
    'Ontiene los requerimientos asociados a un area por actividad clave de escenario.
    Public Function ConsultarRequerimientosAsociadosAreaPorActividadDelMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
        ' Delegates to the same DAO query that feeds the area counts. The requirement list
        ' returned here is exactly what was counted for the area.
        Dim daoActividadMonitoreo As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return daoActividadMonitoreo.ConsultarRequerimientosAsociadosAreaPorActividad(idActividadCritica, idArea, idMonitoreoBcp)
    End Function

    '15. CÓDIGO PEyRR-Categorias
    'Optiene los las categorias asociadas a actividades clave que fueron seleccionadas para ser monitoreadas 
    Public Function ConsultarProteccionExistenteDeCategoriasPorActividadEnMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
        ' Loads the protection rows per category for one key activity. For each category it counts
        ' the requirements linked to that category within this activity and monitoring and stores
        ' that count in totalRequerimientos.
        Dim daoActividadMonitoreo As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim dsProtExCategoriasPeR As DsActividadMonitoreo = daoActividadMonitoreo.ConsultarProteccionExistenteDeCategoriasPorActividadClaveEnMonitoreoActual(idActividadCritica, idMonitoreoBcp)
        Dim idCategoriaBcp, totalRequerimientosAsociadosACategoria As Integer
        Dim dsRequerimientosAsociadoCategoria As DsRequerimientoBcp

        For Each drProtExCategoriasPeR As DsActividadMonitoreo.TblActividadMonitoreoRow In dsProtExCategoriasPeR.TblActividadMonitoreo
            idCategoriaBcp = drProtExCategoriasPeR.idCategoriaBcp
            ' Uses the same DAO query as
            ' ConsultarRequerimientosAsociadosACategoriaPorActividadDelMonitoreoActual. The count
            ' and that method's list agree for any category.
            dsRequerimientosAsociadoCategoria = daoActividadMonitoreo.ConsultarRequerimientosAsociadosCategoriaPorActividad(idActividadCritica, idCategoriaBcp, idMonitoreoBcp)
            totalRequerimientosAsociadosACategoria = dsRequerimientosAsociadoCategoria.TblRequerimientoBcp.Count
            ' Categories with no linked requirements are skipped, leaving totalRequerimientos as
            ' the DAO returned it.
            If totalRequerimientosAsociadosACategoria <> 0 Then
                drProtExCategoriasPeR.totalRequerimientos = totalRequerimientosAsociadosACategoria
            End If
        Next
        Return dsProtExCategoriasPeR
    End Function

    '15. CÓDIGO PEyRR.-Areas
    'Ontiene los requerimientos asociados a una categoria por actividad clave de escenario.
    Public Function ConsultarRequerimientosAsociadosACategoriaPorActividadDelMonitoreoActual(ByVal idActividadCritica As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp
        ' Delegates to the same DAO query used for the category counts, so the list returned
        ' matches the count shown for that category.
        Dim daoActividadMonitoreo As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return daoActividadMonitoreo.ConsultarRequerimientosAsociadosCategoriaPorActividad(idActividadCritica, idCategoriaBcp, idMonitoreoBcp)
    End Function

    '16.CÓDIGO Consulta las actividades clave que ya fueron incluidas en el seguimiento tanto en el monitoreo actual como en uno anterior
    Public Function ConsultarActividadesQueHanSidoMonitoreadas(ByVal idEmpresa As Integer) As DsActividadMonitoreo
        ' Scoped only by company, with no monitoring id passed to the DAO to narrow the result.
        Dim daoActividadMonitoreo As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return daoActividadMonitoreo.ConsultarActividadesQueHanSidoMonitoreadas(idEmpresa)
    End Function

    '16.CÓDIGO Consulta las diferentes historicos en los que se ha monitoreado una actividad clave
    Public Function ConsultarHistoricoMonitoreosPorActividadClave(ByVal idActividadCritica As Integer) As DsHistoricoMonitoreo
        ' Keyed only by the activity, so the result can span every monitoring in which the
        ' activity took part.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return dao.ConsultarHistoricoMonitoreosPorActividadClave(idActividadCritica)
    End Function
    '17.CÓDIGO Consulta las activiades clave que han sido seleccionadas en el monitoreo actual
    Public Function ConsultarActividadesSeleccionadasEnMonitoreoActual(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadCritica
        ' This is the same DAO query that the PEyRR and exposure calculations use to choose which
        ' activities they process. The list returned here is the set those calculations cover.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return dao.ConsultarActividadesSeleccionadasParaMonitoreo(idEmpresa, idMonitoreoBcp)
    End Function
    '17. Decimial 
    Public Function ConsultarExpoRiesgoDeActividadPorCategoria(ByVal idActividadCritica As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
        ' Computes one activity's exposure as seen through one category. For every requirement of
        ' the activity in this monitoring, it multiplies the requirement's average answer value by
        ' the category's weight in that requirement, taken as a fraction, and sums the products.
        ' The result is not saved here; it is returned as a single-row dataset.
        Dim daoActividadMonitoreo As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
        Dim factoresExposicionRiesgo As New DsActividadMonitoreo
        Dim dsPesoCategoriaPorRequerimiento As DsRequerimientoCategoria
        'Se obtiene los requerimientos asociados a la actividad que tambien esten asociados a la categoria seleccionada
        Dim dsRequerimientosAndValoresRta As DsRequerimientoCategoria = daoActividadMonitoreo.ConsultarRequerimientosAndValoresRtaAsociadosAActividad(idActividadCritica, idMonitoreoBcp)

        ' The requirement query takes only the activity and the monitoring. The category enters
        ' solely through the weight looked up for each requirement, so a requirement whose weight
        ' is null in this category adds nothing.
        Dim idRequerimiento As Integer
        ' acumExpoRiesgoCategoria is a local Decimal, so it starts at zero on every call and holds
        ' only this activity and category's sum.
        Dim dblPesoCategoriaEnElRequerimiento, dblPesoCatEnReqConvertidoAPorcentaje, dblExpoRiesgoPorRequerimiento, acumExpoRiesgoCategoria, promedioValorRta As Decimal

        'Por cada requerimiento de la categoria se calcula El requerimiento asociado a la categoria seleccionada
        For Each drRequerimientoAndValorRta As DsRequerimientoCategoria.TblRequerimientoCategoriaRow In dsRequerimientosAndValoresRta.TblRequerimientoCategoria
            idRequerimiento = drRequerimientoAndValorRta.idRequerimientoBcp
            promedioValorRta = Convert.ToDecimal(drRequerimientoAndValorRta.promedioValorRta)

            ' Only the first row of the weight lookup is read. An empty lookup raises an exception
            ' instead of counting as zero.
            dsPesoCategoriaPorRequerimiento = daoCategoriaMonitoreo.ConsultarPesoRequerimientoPorCategoria(idRequerimiento, idCategoriaBcp)

            ' A null weight counts as zero percent, so the requirement contributes nothing rather
            ' than failing on the typed column.
            If dsPesoCategoriaPorRequerimiento.TblRequerimientoCategoria(0).IspesoCategoriaNull Then
                dblPesoCatEnReqConvertidoAPorcentaje = Decimal.Zero
            Else
                dblPesoCategoriaEnElRequerimiento = dsPesoCategoriaPorRequerimiento.TblRequerimientoCategoria(0).pesoCategoria
                ' Weights are stored as percentages. A weight of 40 becomes 0.40, so an average
                ' answer of 3.5 contributes 1.4. Adding a second requirement with weight 60 and
                ' average 2, which contributes 1.2, gives a category exposure of 2.6 for the
                ' activity.
                dblPesoCatEnReqConvertidoAPorcentaje = dblPesoCategoriaEnElRequerimiento / 100
            End If

            'Se calcula cada requerimiento que afecta a la categoria
            dblExpoRiesgoPorRequerimiento = dblPesoCatEnReqConvertidoAPorcentaje * promedioValorRta

            'Se suma el peso asignado a los requerimientos para determinar el porcentaje de afectacion de los requerimientos calculados
            'para determinar el valor de exposicion de riesgo de la actividad, desde el punto de vista de las categorias
            acumExpoRiesgoCategoria = acumExpoRiesgoCategoria + dblExpoRiesgoPorRequerimiento
        Next

        'Para almacenar el acumulado de la exposicion de riesgo de la actividad vista por categorias
        factoresExposicionRiesgo.TblActividadMonitoreo.AddTblActividadMonitoreoRow(factoresExposicionRiesgo.TblActividadMonitoreo.NewTblActividadMonitoreoRow)
        ' The result row carries the activity, category and monitoring keys that
        ' GuardarFactorExposicionActividadMonitoreo uses to find an existing record, so all of
        ' them are filled before the row is returned.
        factoresExposicionRiesgo.TblActividadMonitoreo(0).idActividadCritica = idActividadCritica
        factoresExposicionRiesgo.TblActividadMonitoreo(0).idCategoriaBcp = idCategoriaBcp
        factoresExposicionRiesgo.TblActividadMonitoreo(0).valorExpoRiesgo = acumExpoRiesgoCategoria
        factoresExposicionRiesgo.TblActividadMonitoreo(0).idMonitoreoBcp = idMonitoreoBcp
        Return factoresExposicionRiesgo
    End Function

    Protected Sub GuardarFactorExposicionActividadMonitoreo(ByVal factoresExposicionRiesgo As DsActividadMonitoreo)
        ' Inserts or updates the activity-by-category factor using only row 0 of the dataset. The
        ' count for the activity, category and monitoring triple decides between insert and
        ' update, so repeated runs replace the stored value.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim existeFactor As Integer = dao.ConsultarSiExisteFactorRiesgoDeActividadAndCategoria(factoresExposicionRiesgo.TblActividadMonitoreo(0).idActividadCritica, factoresExposicionRiesgo.TblActividadMonitoreo(0).idCategoriaBcp, factoresExposicionRiesgo.TblActividadMonitoreo(0).idMonitoreoBcp)
        If existeFactor = 0 Then
            dao.GuardarFactorExpoRiesgoDeActividadAndCategoria(factoresExposicionRiesgo.TblActividadMonitoreo(0))
        Else
            dao.ActualizarFactorExpoRiesgoDeActividadAndCategoria(factoresExposicionRiesgo.TblActividadMonitoreo(0))
        End If
    End Sub

    Public Sub GuardarValorTotalExpoRiesgoPorActividad(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer)
        ' Asks the DAO for the activity's total exposure in this monitoring and stores it as the
        ' activity's total factor. The total can only reflect factors already saved, so this
        ' belongs after the per-category factors are written.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim expoRiesgoActividad As Decimal = dao.ObtenerTotalExpoRiesgoPorActividad(idActividadCritica, idMonitoreoBcp)
        dao.GuardarTotalFactorExpoRiesgoPorActividad(idActividadCritica, idMonitoreoBcp, expoRiesgoActividad)
    End Sub
    '17 Consulta el ranking de la exposicion a riesgo calculada en el presente monitoreo en bcp
    Public Function ConsultarRankingExpoRiesgoPorActividadEnMonitoreoActual(ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
        ' The DAO supplies both the values and their order, and nothing is re-sorted here.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return dao.ConsultarRankingExpoRiesgoPorActividadEnMonitoreoActual(idMonitoreoBcp)
    End Function
    '17 Actualiza el EstadoPasoVerExpoRiesgoPorActividad
    Public Sub ActualizarEstadoPasoVerExpoRiesgoPorActividad(ByVal idEmpresa As Integer)
        ' Same pattern as ActualizarEstadoPasoVerPEPorActividadClave, but for the ExpPorEscenario
        ' step. EnEjecucion and then Completada are set in one transaction, which is rolled back
        ' as a whole on error and closed in every case.
        Dim Db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            Db.BeginTran()
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ExpPorEscenario", EstadoPosible.EnEjecucion, Db)
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ExpPorEscenario", EstadoPosible.Completada, Db)
            Db.CommitTran()
        Catch ex As Exception
            Db.RollbackTran()
            Throw ex
        Finally
            Db.Close()
        End Try
    End Sub

    '17 Consulta el historico de la exposicion a riesgo calculada en el presente monitoreo en bcp
    Public Function ConsultarHistoricoMonitoreosExpoRiesgoPorActividadClave(ByVal idActividadCritica As Integer) As DsHistoricoMonitoreo
        ' Keyed only by the activity, so the result can include exposure values from every
        ' monitoring the activity appears in.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return dao.ConsultarHistoricoMonitoreosExpoRiesgoPorActividadClave(idActividadCritica)
    End Function

    'PASO 17 DEL MONITORES 
    Public Sub CalcularExposicionARiesgoDeActividadAndCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        ' Step entry point. It computes and saves an exposure factor for every pairing of a
        ' selected category with a selected activity; for example, 3 categories and 4 activities
        ' give 12 saved factors. It then builds the per-activity and per-category consolidations
        ' from those saved factors.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim gestorCategorias As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance()
        ' Activities and categories are each read once before the loops, so every pairing is
        ' evaluated against the same selection.
        Dim dsActividadesCriticasEnMonitoreo As DsActividadCritica = dao.ConsultarActividadesSeleccionadasParaMonitoreo(idEmpresa, idMonitoreoBcp)
        Dim dsCategoriasSeleccionadasEnLMonitoreo As DsCategoriaBcp = gestorCategorias.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
        Dim dsFactorExpoRiesgoRequerimiento As DsActividadMonitoreo = New DsActividadMonitoreo

        Dim dsFactorExpoRiesgoOtraVariable As DsActividadMonitoreo

        Dim promedioRta As Decimal
        promedioRta = Decimal.Zero

        'Por cada categoria seleccionada en el monitoreo
        For Each drCategoriasSeleccionadas As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoriasSeleccionadasEnLMonitoreo.TblCategoriaBcp
            ' Categories form the outer loop and activities the inner one. The stored outcome does
            ' not depend on this order because each factor is keyed by its own activity, category
            ' and monitoring.
            For Each drTblActividadCritica As DsActividadCritica.TblActividadCriticaRow In dsActividadesCriticasEnMonitoreo.TblActividadCritica
                ' Computes the factor for this pair. Only its valorExpoRiesgo is copied into the
                ' dataset that is then saved.
                dsFactorExpoRiesgoOtraVariable = ConsultarExpoRiesgoDeActividadPorCategoria(drTblActividadCritica.idActividadCritica, drCategoriasSeleccionadas.idCategoriaBcp, idMonitoreoBcp)
                dsFactorExpoRiesgoRequerimiento.TblActividadMonitoreo.AddTblActividadMonitoreoRow(dsFactorExpoRiesgoRequerimiento.TblActividadMonitoreo.NewTblActividadMonitoreoRow)
                dsFactorExpoRiesgoRequerimiento.TblActividadMonitoreo(0).idActividadCritica = drTblActividadCritica.idActividadCritica
                dsFactorExpoRiesgoRequerimiento.TblActividadMonitoreo(0).idCategoriaBcp = drCategoriasSeleccionadas.idCategoriaBcp
                dsFactorExpoRiesgoRequerimiento.TblActividadMonitoreo(0).idMonitoreoBcp = idMonitoreoBcp
                dsFactorExpoRiesgoRequerimiento.TblActividadMonitoreo(0).valorExpoRiesgo = dsFactorExpoRiesgoOtraVariable.TblActividadMonitoreo(0).valorExpoRiesgo
                ' Each pair is saved as soon as it is computed. No transaction spans the loop, so
                ' an exception midway leaves the earlier pairs stored.
                GuardarFactorExposicionActividadMonitoreo(dsFactorExpoRiesgoRequerimiento)
            Next
        Next
        ' The consolidations read the factors saved above through DAO totals, so they must run
        ' after both loops. Activities are consolidated before categories.
        CalcularConsolidadoExpoARiesgoDeActividadesSegunCategoria(idEmpresa, idMonitoreoBcp)
        CalcularConsolidadoExpoARiesgoDeCategoriaSegunActividades(idEmpresa, idMonitoreoBcp)
    End Sub

    Protected Sub CalcularConsolidadoExpoARiesgoDeCategoriaSegunActividades(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        ' Consolidates the saved activity-by-category factors per category. It stores each
        ' category's total, then that total's percentage share of the sum over all selected
        ' categories, then a 1-based rank by that share.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim dbCategoria As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
        Dim gestorCategorias As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance()
        ' Grand total across the selected categories. It must be complete before any share is
        ' computed, which is why totals and shares are handled in two separate loops.
        Dim acumTotalExpoRiesgoCategoriasAsociadasAActividad As Decimal = Decimal.Zero
        Dim totalExpoRiesgoACategoria As Decimal
        Dim dsCategorias As DsCategoriaBcp = gestorCategorias.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)

        'Se obtiene el total de exposicion a riesgo por las categorisa
        'asociadassegun el monitoreo bcp actual
        For Each drCategorias As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp
            ' This category's total exposure over the activities in this monitoring, summed by the
            ' DAO from the factors saved earlier.
            totalExpoRiesgoACategoria = dao.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAActividad(drCategorias.idCategoriaBcp, idMonitoreoBcp)
            acumTotalExpoRiesgoCategoriasAsociadasAActividad = acumTotalExpoRiesgoCategoriasAsociadasAActividad + totalExpoRiesgoACategoria
            ' Inserts when the category has no consolidated row for this monitoring and updates
            ' otherwise, so a rerun overwrites the previous total.
            Dim contConsolidadoCategoria As Integer = dbCategoria.ContarCategoriaEnTablaExpoRiesgoCategoriaEnActividad(drCategorias.idCategoriaBcp, idMonitoreoBcp)
            If (contConsolidadoCategoria = 0) Then
                dbCategoria.GuardarExposicionRiesgosDelPlanPorCategoriaRiesgosegunActividades(totalExpoRiesgoACategoria, drCategorias.idCategoriaBcp, idMonitoreoBcp)
            Else
                dbCategoria.ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunActividades(totalExpoRiesgoACategoria, drCategorias.idCategoriaBcp, idMonitoreoBcp)
            End If
        Next

        Dim totalExpoRiesgoOtraVariable As Decimal
        Dim ponderacionExpoRiesgoCategoria As Decimal

        'Se obtiene la ponderacion de la exposicion a riesgo para cada categoriaasociada a la actividad 
        'según el monitoreo bcp actual, y se guarda a la tabla de calculos de consolidados tblMonitoreoPorCategoria 
        For Each drCategorias As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp
            ' The total is queried again instead of being kept from the first loop. Both loops
            ' call the same DAO method, so the shares of all categories add up to 100.
            totalExpoRiesgoOtraVariable = dao.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAActividad(drCategorias.idCategoriaBcp, idMonitoreoBcp)
            ' Example: category totals of 2, 3 and 5 sum to 10, giving shares of 20, 30 and 50. A
            ' zero grand total makes the Decimal division throw DivideByZeroException on the first
            ' category, before any share is saved.
            ponderacionExpoRiesgoCategoria = (totalExpoRiesgoOtraVariable / acumTotalExpoRiesgoCategoriasAsociadasAActividad) * 100
            dbCategoria.GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorActividades(ponderacionExpoRiesgoCategoria, drCategorias.idCategoriaBcp, idMonitoreoBcp)
        Next

        'Obtenemos las categorias asociadas y las ponderaciones, las ordenamos de mayor a menor por ponderaciones
        Dim dsPonderacionExpoRiesgoActividades As DsCategoriaMonitoreoBcp = dbCategoria.ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteVistaPorActividades(idMonitoreoBcp)

        ' Se guarda el ranking de la exposicion a riesgo de los requeriminetos que
        'fueron asociadas mayor a menor a las actividades monitoreadas.
        Dim contRanking As Integer = 1
        ' The DAO returns categories from highest to lowest share, so the counter gives rank 1 to
        ' the largest. In the example above, 50 is ranked 1, 30 is ranked 2 and 20 is ranked 3.
        ' Equal shares receive consecutive ranks in the order the query returns them.
        For Each TblDsCategoriaMonitoreoBcp As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsPonderacionExpoRiesgoActividades.TblCategoriaMonitoreoBcp
            dbCategoria.GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorActividades(contRanking, TblDsCategoriaMonitoreoBcp.idCategoriaBcp, idMonitoreoBcp)
            contRanking = contRanking + 1
        Next
    End Sub

    Protected Sub CalcularConsolidadoExpoARiesgoDeActividadesSegunCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        ' Runs the same three-stage consolidation as the category version, but per activity. Each
        ' activity's total across categories is written, then its percentage of the sum over all
        ' selected activities, then its rank.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim dbCategoria As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
        Dim gestorCategorias As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance()
        Dim acumTotalExpoRiesgoActividades As Decimal = Decimal.Zero
        Dim totalExpoRiesgoACategoria As Decimal
        Dim dsActividades As DsActividadCritica = dao.ConsultarActividadesSeleccionadasParaMonitoreo(idEmpresa, idMonitoreoBcp)
        'Se suma y se guarda el total de la exposicion a riesgo por las actividades asociadas
        For Each drActividades As DsActividadCritica.TblActividadCriticaRow In dsActividades.TblActividadCritica
            ' totalExpoRiesgoACategoria holds the activity's total across all categories. That
            ' total is written twice: as the activity's consolidated exposure, through an update
            ' with no insert branch, and as its total factor. Both writes come from the same
            ' value.
            totalExpoRiesgoACategoria = dao.ObtenerTotalExpoRiesgoPorActividad(drActividades.idActividadCritica, idMonitoreoBcp)
            acumTotalExpoRiesgoActividades = acumTotalExpoRiesgoActividades + totalExpoRiesgoACategoria

            'se actualiza la sumatoria de la exposicion riesgo para cada  actividad
            'en la tabla tblMonitoreoPorCategoria
            dao.ActualizarExposicionRiesgosDelPlanPorActividad(totalExpoRiesgoACategoria, drActividades.idActividadCritica, idMonitoreoBcp)

            'Se guarda  la sumatoria de la exposicion a riesgo de la actividad
            dao.GuardarTotalFactorExpoRiesgoPorActividad(drActividades.idActividadCritica, idMonitoreoBcp, totalExpoRiesgoACategoria)
        Next
        Dim totalExpoRiesgoOtraVariable As Decimal
        Dim ponderacionExpoRiesgoActividad As Decimal
        'Se obtiene la ponderacion de la exposicion a riesgo para cada actividad asociada
        'según el monitoreo bcp actual, y se guarda a la tabla de calculos de consolidados tblMonitoreoPorCategoria 
        For Each drActividades As DsActividadCritica.TblActividadCriticaRow In dsActividades.TblActividadCritica
            ' Re-reads each activity's total from the same DAO method used in the first loop, so
            ' the shares of all activities add up to 100.
            totalExpoRiesgoOtraVariable = dao.ObtenerTotalExpoRiesgoPorActividad(drActividades.idActividadCritica, idMonitoreoBcp)
            ' Example: activity totals of 4 and 6 sum to 10, giving 40 and 60 percent. As with
            ' categories, a zero sum throws DivideByZeroException before anything in this loop is
            ' saved.
            ponderacionExpoRiesgoActividad = (totalExpoRiesgoOtraVariable / acumTotalExpoRiesgoActividades) * 100
            dao.GuardarPonderacionExposicionRiesgosDelPlanPorActividad(ponderacionExpoRiesgoActividad, drActividades.idActividadCritica, idMonitoreoBcp)
        Next
        'Obtenemos los actividades asociadas y las ponderaciones, las ordenamos de mayor a menor por ponderaciones
        Dim dsPonderacionExpoRiesgoActividades As DsActividadMonitoreo = dao.ConsultarExposicionRiesgosDelPlanPorActividadDescendente(idMonitoreoBcp)

        ' Se guarda el ranking de la exposicion a riesgo de los requeriminetos que
        'fueron asociadas mayor a menor a las actividades monitoreadas.
        Dim contRanking As Integer = 1
        ' Activities arrive from the DAO in descending order of share, so rank 1 goes to the
        ' activity with the largest share, and each following row gets the next number.
        For Each TblDsCategoriaBcpRow As DsActividadMonitoreo.TblActividadMonitoreoRow In dsPonderacionExpoRiesgoActividades.TblActividadMonitoreo
            dao.GuardarRankingExposicionRiesgosDelPlanPorActividad(contRanking, TblDsCategoriaBcpRow.idActividadCritica, idMonitoreoBcp)
            contRanking = contRanking + 1
        Next
    End Sub

    ''' <summary>
    ''' Plain delegation. The percentage is returned as the DAO reads it, without being recalculated
    ''' here.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoPorActividadSegunCategorias(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return dao.ObtenerPonderacionExpoRiesgoPorActividadSegunCategorias(idActividadCritica, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Plain delegation. The rank is returned as stored, without being recomputed from current
    ''' totals.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoPorActividadSegunCategorias(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As Integer
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return dao.ObtenerRankingExpoRiesgoPorActividadSegunCategorias(idActividadCritica, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' This is the same DAO total that the category consolidation sums and divides. It is exposed
    ''' for callers that need the raw figure rather than the share.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAActividad(ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As Decimal
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return dao.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAActividad(idCategoriaBcp, idMonitoreoBcp)
    End Function


    '18. Calcula el la exposicion a riesgo de la actividad y la categoria
    Public Sub CalcularExposicionARiesgoDeRequerimientosPorActividad(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer)
        ' Works on one activity only. For each selected category, it saves one exposure factor per
        ' requirement of the activity. It then consolidates those factors per requirement and per
        ' category within that activity.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim gestorCategorias As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance()
        Dim dsCategoriasSeleccionadasEnLMonitoreo As DsCategoriaBcp = gestorCategorias.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
        Dim dsFactorExpoRiesgoRequerimiento As DsActividadMonitoreo
        Dim promedioRta As Decimal = Decimal.Zero

        'Por cada categoria seleccionada en el monitoreo se calcula la exposicion a riesgo por la actividad y requerimiento
        For Each drCategoriasSeleccionadas As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoriasSeleccionadasEnLMonitoreo.TblCategoriaBcp
            ' Each call saves its factors as a side effect, and the consolidations below depend on
            ' that side effect rather than on the returned dataset.
            dsFactorExpoRiesgoRequerimiento = ConsultarExpoRiesgoDeRequerimientosPorActividad(idActividadCritica, drCategoriasSeleccionadas.idCategoriaBcp, idMonitoreoBcp)
        Next
        ' Requirement consolidation runs before category consolidation. Both read only the factors
        ' saved in the loop above for this activity and monitoring.
        CalcularConsolidadoExpoARiesgoDeRequerimientosPorActividades(idEmpresa, idMonitoreoBcp, idActividadCritica)
        CalcularConsolidadoExpoARiesgoDeReqPorActividadesAndCategorias(idEmpresa, idMonitoreoBcp, idActividadCritica)
    End Sub


    Public Function ConsultarExpoRiesgoDeRequerimientosPorActividad(ByVal idActividadCritica As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsActividadMonitoreo
        ' Uses the same weighting as ConsultarExpoRiesgoDeActividadPorCategoria. Instead of
        ' summing, each requirement's weighted value is saved as its own factor, keyed by
        ' activity, category, monitoring and requirement.
        Dim daoActividadMonitoreo As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
        Dim factoresExposicionRiesgo As New DsActividadMonitoreo
        Dim dsPesoCategoriaPorRequerimiento As DsRequerimientoCategoria
        'Se obtiene los requerimientos asociados a la actividad que tambien esten asociados a la categoria seleccionada
        Dim dsRequerimientosAndValoresRta As DsRequerimientoCategoria = daoActividadMonitoreo.ConsultarRequerimientosAndValoresRtaAsociadosAActividad(idActividadCritica, idMonitoreoBcp)

        ' The requirements come from the activity's list without a category filter. A requirement
        ' whose weight in this category is null is still saved, with value zero, so each
        ' requirement gets a record for each category processed.
        Dim idRequerimiento As Integer
        Dim dblPesoCategoriaEnElRequerimiento, dblPesoCatEnReqConvertidoAPorcentaje, dblExpoRiesgoPorRequerimiento, promedioValorRta As Decimal

        'Por cada requerimiento de la categoria se calcula El requerimiento asociado a la categoria seleccionada
        For Each drRequerimientoAndValorRta As DsRequerimientoCategoria.TblRequerimientoCategoriaRow In dsRequerimientosAndValoresRta.TblRequerimientoCategoria
            idRequerimiento = drRequerimientoAndValorRta.idRequerimientoBcp
            promedioValorRta = Convert.ToDecimal(drRequerimientoAndValorRta.promedioValorRta)

            ' Only the first row of the weight lookup is read. An empty lookup raises an exception
            ' and stops the loop, leaving the requirements already saved in place.
            dsPesoCategoriaPorRequerimiento = daoCategoriaMonitoreo.ConsultarPesoRequerimientoPorCategoria(idRequerimiento, idCategoriaBcp)

            If dsPesoCategoriaPorRequerimiento.TblRequerimientoCategoria(0).IspesoCategoriaNull Then
                dblPesoCatEnReqConvertidoAPorcentaje = Decimal.Zero
            Else
                dblPesoCategoriaEnElRequerimiento = dsPesoCategoriaPorRequerimiento.TblRequerimientoCategoria(0).pesoCategoria
                ' Example: a weight of 25 becomes 0.25, and with an average answer of 4 the saved
                ' factor is 1.0.
                dblPesoCatEnReqConvertidoAPorcentaje = dblPesoCategoriaEnElRequerimiento / 100
            End If

            'Se calcula cada requerimiento que afecta a la actividad
            dblExpoRiesgoPorRequerimiento = dblPesoCatEnReqConvertidoAPorcentaje * promedioValorRta

            'Para almacenar todos los requerimientos calculados con los respectivos pesos y que en total van a determinar
            'el valor de exposicion de riesgo de una actividad por categoria
            factoresExposicionRiesgo.TblActividadMonitoreo.AddTblActividadMonitoreoRow(factoresExposicionRiesgo.TblActividadMonitoreo.NewTblActividadMonitoreoRow)
            factoresExposicionRiesgo.TblActividadMonitoreo(0).idActividadCritica = idActividadCritica
            factoresExposicionRiesgo.TblActividadMonitoreo(0).idCategoriaBcp = idCategoriaBcp
            factoresExposicionRiesgo.TblActividadMonitoreo(0).valorExpoRiesgo = dblExpoRiesgoPorRequerimiento
            factoresExposicionRiesgo.TblActividadMonitoreo(0).idMonitoreoBcp = idMonitoreoBcp
            factoresExposicionRiesgo.TblActividadMonitoreo(0).idRequerimientoBcp = idRequerimiento
            ' Each requirement's factor is saved inside the loop. The stored records, not the
            ' returned dataset, are what the consolidations read.
            GuardarFactorExposicionRequerimientosPorActividad(factoresExposicionRiesgo.TblActividadMonitoreo(0))
        Next
        Return factoresExposicionRiesgo
    End Function

    Protected Sub GuardarFactorExposicionRequerimientosPorActividad(ByVal factoresExposicionRiesgo As DsActividadMonitoreo.TblActividadMonitoreoRow)
        ' The whole row goes to the existence check, so the DAO decides which fields form the key.
        ' A nonzero count leads to an update instead of an insert, keeping reruns from duplicating
        ' records.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim existeFactor As Integer = dao.ConsultarSiExisteFactorRiesgoDeRequerimientoPorActividad(factoresExposicionRiesgo)
        If existeFactor = 0 Then
            dao.GuardarFactorExpoRiesgoDeRequerimientoPorActividad(factoresExposicionRiesgo)
        Else
            dao.ActualizarFactorExpoRiesgoDeRequerimientoPorActividad(factoresExposicionRiesgo)
        End If
    End Sub

    Protected Sub CalcularConsolidadoExpoARiesgoDeReqPorActividadesAndCategorias(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer)
        ' Within one activity, consolidates the requirement factors per category. It stores each
        ' selected category's total, then its percentage share of the activity's sum over all
        ' categories, then a rank by that share.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim dbCategoria As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
        Dim gestorCategorias As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance()
        ' Sum over the categories for this activity only. It must be complete before the second
        ' loop divides by it.
        Dim acumTotalExpoRiesgoCategoriasAsociadasAReqAsociado As Decimal = Decimal.Zero
        Dim totalExpoRiesgoARequerimientoEnCategoria As Decimal
        Dim dsCategorias As DsCategoriaBcp = gestorCategorias.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
        'Se obtiene los requerimientos asociados al plan esto para sumar
        'la exposicion a riesgo de los requerimientos por categoria y se guarda el total de la exposicion a riesgo por la categoria
        'segun el monitoreo bcp actual
        For Each drCategorias As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp
            ' Sums the saved requirement factors of this category for this activity and
            ' monitoring.
            totalExpoRiesgoARequerimientoEnCategoria = dao.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeActividad(drCategorias.idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
            acumTotalExpoRiesgoCategoriasAsociadasAReqAsociado = acumTotalExpoRiesgoCategoriasAsociadasAReqAsociado + totalExpoRiesgoARequerimientoEnCategoria
            ' Inserts when no consolidated row exists for this category, activity and monitoring,
            ' and updates otherwise.
            Dim contConsolidadoCategoria As Integer = dao.ContarCategoriaEnTablaExpoRiesgoReqCategoriaActividad(drCategorias.idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
            If (contConsolidadoCategoria = 0) Then
                dao.GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad(totalExpoRiesgoARequerimientoEnCategoria, drCategorias.idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
            Else
                dao.ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad(totalExpoRiesgoARequerimientoEnCategoria, drCategorias.idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
            End If
        Next

        Dim totalExpoRiesgoARequerimientoEnCategoriaAux As Decimal
        Dim ponderacionExpoRiesgoCategoria As Decimal
        'Se obtiene la ponderacion de la exposicion a riesgo para cada categoria
        'según el monitoreo bcp actual, y se guarda a la tabla de calculos de consolidados tblMonitoreoPorCategoria 
        For Each drCategorias As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp
            ' Uses the same DAO total as the first loop, so the activity's category shares add up
            ' to 100. For example, totals of 1.5 and 4.5 give 25 and 75. A zero sum throws
            ' DivideByZeroException.
            totalExpoRiesgoARequerimientoEnCategoriaAux = dao.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeActividad(drCategorias.idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
            ponderacionExpoRiesgoCategoria = (totalExpoRiesgoARequerimientoEnCategoriaAux / acumTotalExpoRiesgoCategoriasAsociadasAReqAsociado) * 100
            dbCategoria.GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqAsociadosAActividad(ponderacionExpoRiesgoCategoria, drCategorias.idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
        Next

        'Obtenemos las categorias asociadas y las ponderaciones, las ordenamos de mayor a menor por ponderaciones
        Dim dsPonderacionExpoRiesgoCategorias As DsCategoriaMonitoreoBcp = dbCategoria.ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteSegunReqAsociadosAActividad(idMonitoreoBcp, idActividadCritica)

        ' Se guarda el ranking de la exposicion a riesgo de los requeriminetos que
        'fueron asociadas mayor a menor a las actividades monitoreadas.
        Dim contRanking As Integer = 1
        ' Categories arrive in descending order of share for this activity, so the first one
        ' returned is ranked 1 and each following one gets the next number.
        For Each TblDsActividadMonitoreoRow As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsPonderacionExpoRiesgoCategorias.TblCategoriaMonitoreoBcp
            dbCategoria.GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeActividad(contRanking, TblDsActividadMonitoreoRow.idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
            contRanking = contRanking + 1
        Next
    End Sub

    Protected Sub CalcularConsolidadoExpoARiesgoDeRequerimientosPorActividades(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer)
        ' Within one activity, consolidates per requirement. It upserts each requirement's total
        ' across categories, then saves its percentage share of the activity-wide sum, then saves
        ' its rank by that share.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim dbCategoria As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
        Dim dsRequerimientos As DsRequerimientoBcp
        Dim contConsolidadoCategoria As Integer
        Dim gestorCategorias As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance()
        Dim dsRequerimientosOrdenados As DsRequerimientoBcp
        Dim totalExpoRiesgoARequerimientoEnCategoria As Decimal
        Dim acumTotalExpoRiesgoCategoriasAsociadasAReqAsociado As Decimal = Decimal.Zero
        'Se obtiene los requerimientos asociados al plan esto para sumar
        'la exposicion a riesgo de los requerimientos por categoria y se
        'guarda el total de la exposicion a riesgo por la categoria
        'segun el monitoreo bcp actual
        dsRequerimientos = dao.ConsultarRequerimientosAsociadosAActividad(idMonitoreoBcp, idActividadCritica)
        ' The requirement list is fetched once and drives both loops, so totals and shares cover
        ' the same requirements.
        For Each drRequerimientos As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimientos.TblRequerimientoBcp
            ' Total of this requirement's factors across categories for this activity. It is added
            ' into the activity-wide sum that the second loop divides by.
            totalExpoRiesgoARequerimientoEnCategoria = dao.ObtenerTotalExpoRiesgoPorReqDeActividadSegunCategoria(drRequerimientos.idRequerimientoBcp, idMonitoreoBcp, idActividadCritica)
            acumTotalExpoRiesgoCategoriasAsociadasAReqAsociado = acumTotalExpoRiesgoCategoriasAsociadasAReqAsociado + totalExpoRiesgoARequerimientoEnCategoria
            ' Inserts when the requirement has no consolidated row for this activity and
            ' monitoring, and updates otherwise, so a rerun overwrites the previous total.
            contConsolidadoCategoria = dao.ContarRequerimientoEnTablaExpoRiesgoReqActividad(idMonitoreoBcp, idActividadCritica, drRequerimientos.idRequerimientoBcp)
            If (contConsolidadoCategoria = 0) Then
                dao.GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoAActividad(totalExpoRiesgoARequerimientoEnCategoria, drRequerimientos.idRequerimientoBcp, idMonitoreoBcp, idActividadCritica)
            Else
                dao.ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoAActividad(totalExpoRiesgoARequerimientoEnCategoria, drRequerimientos.idRequerimientoBcp, idMonitoreoBcp, idActividadCritica)
            End If
        Next
        'Se obtiene la ponderacion de la exposicion a riesgo para cada categoria
        'según el monitoreo bcp actual, y se guarda a la tabla de calculos de consolidados tblMonitoreoPorCategoria 
        For Each drRequerimiento As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimientos.TblRequerimientoBcp
            ' Each requirement's share takes its numerator from the DAO total queried here and
            ' divides it by the first-loop sum. Example: totals of 0.5, 1.5 and 2 sum to 4, giving
            ' 12.5, 37.5 and 50.
            totalExpoRiesgoARequerimientoEnCategoria = dao.ObtenerTotalExpoRiesgoPorRequerimientoDeActividadSegunCategorias(drRequerimiento.idRequerimientoBcp, idMonitoreoBcp, idActividadCritica)
            ' A zero activity-wide sum makes this Decimal division throw DivideByZeroException
            ' before the first share is saved.
            Dim ponderacionExpoRiesgoRequerimiento As Decimal = (totalExpoRiesgoARequerimientoEnCategoria / acumTotalExpoRiesgoCategoriasAsociadasAReqAsociado) * 100
            dao.GuardarPonderacionExposicionRiesgosDelPlanPorActividadAndRequerimiento(ponderacionExpoRiesgoRequerimiento, drRequerimiento.idRequerimientoBcp, idMonitoreoBcp, idActividadCritica)
        Next

        'Obtenemos los requerimientos asociados y las ponderaciones, las ordenamos de mayor a menor por ponderaciones
        dsRequerimientosOrdenados = dao.ConsultarExposicionRiesgosDelPlanPorRequerimientoDeActividadDescendente(idMonitoreoBcp, idActividadCritica)

        ' Se guarda el ranking de la exposicion a riesgo de los requeriminetos que
        'fueron asociadas mayor a menor a las actividades monitoreadas.
        Dim contRanking As Integer = 1
        ' Requirements arrive ordered from highest to lowest share, so the counter gives rank 1 to
        ' the largest. In the example above, 50 is ranked 1, 37.5 is ranked 2 and 12.5 is ranked
        ' 3.
        For Each TblDsrequerimientoBcpRow As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimientosOrdenados.TblRequerimientoBcp
            dao.GuardarRankingExposicionRiesgosDelPlanPorReqDeActividad(contRanking, TblDsrequerimientoBcpRow.idRequerimientoBcp, idMonitoreoBcp, idActividadCritica)
            contRanking = contRanking + 1
        Next
    End Sub

    Public Function ConsultarRequerimientosAsociadosAActividad(ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As DsRequerimientoBcp
        ' Uses the same DAO query, with the same arguments, that
        ' CalcularConsolidadoExpoARiesgoDeRequerimientosPorActividades iterates. Callers see the
        ' same requirement list that the consolidation processes.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return dao.ConsultarRequerimientosAsociadosAActividad(idMonitoreoBcp, idActividadCritica)
    End Function

    Public Function ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorActividad(ByVal idRequerimientoBcp As Integer, ByVal idCategoriaBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As DsActividadMonitoreo
        ' Plain delegation keyed by requirement, category, monitoring and activity, returning the
        ' stored factor without recalculating it.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return dao.ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorActividad(idRequerimientoBcp, idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
    End Function

    Public Function ObtenerPonderacionExpoRiesgoDeReqAsociadoActividadSegunCategorias(ByVal idRequerimiento As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Decimal
        ' Plain delegation. The percentage is returned as the DAO reads it for this requirement
        ' within the activity and monitoring.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return dao.ObtenerPonderacionExpoRiesgoDeReqAsociadoActividadSegunCategorias(idRequerimiento, idMonitoreoBcp, idActividadCritica)
    End Function

    Public Function ObtenerRankingExpoRiesgoDeReqAsociadoActividadSegunCategorias(ByVal idRequerimientoBcp As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) As Integer
        ' Plain delegation. The rank is returned as stored for the requirement within this
        ' activity and monitoring.
        Dim dao As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Return dao.ObtenerRankingExpoRiesgoDeReqAsociadoActividadSegunCategorias(idRequerimientoBcp, idMonitoreoBcp, idActividadCritica)
    End Function

End Class
End Namespace
