Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.Core.MaquinaDeEstados

Namespace GestorBCP
    ''' <summary>
    ''' Every method gets its own data access objects, so the one shared instance holds no per-call
    ''' data.
    ''' </summary>
    Public Class GestorAreaMonitoreoBcp
        Private Shared instance As GestorAreaMonitoreoBcp = Nothing

        ''' <summary>
        ''' Private so that callers have to go through getInstance.
        ''' </summary>
        Private Sub New()

        End Sub

        ''' <summary>
        ''' Creates the instance on the first call and returns that same instance on every later
        ''' call.
        ''' </summary>
        Public Shared Function getInstance() As GestorAreaMonitoreoBcp
            If IsNothing(instance) Then
                instance = New GestorAreaMonitoreoBcp
            End If
            Return instance
        End Function


        ''' <summary>
        ''' Consulta la protección extente que requieren las áreas que han sido
        ''' monitoreadas en el monitoreo actual para su continuidad de negocio.
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa monitoreada
        ''' <returns>Lista de áreas monitoreadas con la protección que requieren
        ''' tales como total de categorías y total de actividades críticas</returns>
        Public Function ConsultarProteccionExtenteDeAreasEnMonitoreoActual(ByVal idEmpresa As Int32, ByVal idMonitoreoBcp As Int32) As DsAreaMonitoreoBcp

            Dim idArea, cantidadActividades, cantidadCategorias As Int32
            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim ds, dsConsecutivo As DsAreaMonitoreoBcp


            ' The area rows come from the data layer. The loop below only fills in the activity
            ' and category totals on each row.
            ds = dao.ConsultarProteccionExtenteDeAreasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)


            For Each fila As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In ds.TblAreaMonitoreoBcp

                idArea = fila.idArea

                cantidadActividades = dao.ContarNumeroDeActividadesAsociadasPorArea(idArea, idMonitoreoBcp)

                ' Only the number of returned rows is used as the category count. Their contents
                ' are ignored.
                dsConsecutivo = dao.ConsultarNumeroDeCategoriasAsociadasPorArea(idArea, idMonitoreoBcp)
                cantidadCategorias = dsConsecutivo.TblAreaMonitoreoBcp.Count

                ' A zero count does not write 0. It leaves totalActividades as the data layer
                ' returned it.
                If (cantidadActividades <> 0) Then
                    fila.totalActividades = cantidadActividades
                End If

                ' The same rule applies to categories: a zero count leaves totalCategorias
                ' untouched.
                If (cantidadCategorias <> 0) Then
                    fila.totalCategorias = cantidadCategorias
                End If

            Next

            Return ds

        End Function

        ''' <summary>
        ''' Actualiza el estado del paso "VALORAR PYE/RR POR ÁREA" en el monitoreo actual
        ''' a "Finalizado y Revisado" para así permitir avanzar al paso "VER EXPO. RIESGO POR ÁREA".
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa monitoreada</param>
        Public Sub ActualizarEstadoPasoVerPEPorArea(ByVal idEmpresa As Int32)

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                ' Both state changes share one transaction. The step ends either finished and
                ' reviewed, or unchanged.
                db.BeginTran()

                ' The step passes through FinalizadoYEnviado before FinalizadoYRevisado. Both
                ' transitions use the open transaction in db.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ValorarPeyRrArea", EstadoPosible.FinalizadoYEnviado, db)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ValorarPeyRrArea", EstadoPosible.FinalizadoYRevisado, db)

                db.CommitTran()

            Catch ex As Exception
                ' Any failure undoes both transitions before the exception goes on to the caller.
                db.RollbackTran()
                Throw ex

            Finally
                ' Runs on success and on failure, so the connection is closed after either commit
                ' or rollback.
                db.Close()

            End Try

        End Sub

        ''' <summary>
        ''' Consulta la protección extente que requieren las actividades asociadas a una área
        ''' que ha sido seleccionada para monitoreo para su continuidad de negocio.
        ''' </summary>
        ''' <param name="idArea">Identificador de la area a la que se asocian las actividades requeridas
        ''' <returns>Lista de áreas monitoreadas con la protección que requieren
        ''' tales como total de categorías y total de actividades críticas</returns>
        Public Function ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual(ByVal idArea As Int32, ByVal idMonitoreoBcp As Int32) As DsAreaMonitoreoBcp

            Dim idActividad, cantidadReqs As Int32
            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim ds As DsAreaMonitoreoBcp
            Dim dsRequerimientos As DsRequerimientoBcp

            ds = dao.ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual(idArea, idMonitoreoBcp)

            For Each fila As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In ds.TblAreaMonitoreoBcp
                idActividad = fila.idActividadCritica

                'Consulta todos los requerimientos asignados a la actividad dentro del área a monitorear
                dsRequerimientos = dao.ConsultarRequerimientosAsociadosActividadPorArea(idActividad, idArea, idMonitoreoBcp)
                ' Only the row count is used: the number of requirements tied to this activity in
                ' this area and monitoring.
                cantidadReqs = dsRequerimientos.TblRequerimientoBcp.Count

                ' A zero count leaves totalRequerimientos as returned by the data layer.
                If (cantidadReqs <> 0) Then
                    fila.totalRequerimientos = cantidadReqs
                End If


            Next

            Return ds

        End Function

        ''' <summary>
        ''' Consulta la protección extente que requieren las actividades asociadas a una área
        ''' que ha sido seleccionada para monitoreo para su continuidad de negocio.
        ''' </summary>
        ''' <param name="idActividadCritica">Identificador de la actividad critica 
        ''' <param name="idArea">Identificador de la area a la que se asocian las actividades requeridas
        ''' <returns>Lista de requerimientos requeridos por la actividad</returns>
        Public Function ConsultarRequerimientosAsociadosActividadAndTipoAreaEnMonitoreoActual(ByVal idActividadCritica As Int32, ByVal idArea As Int32, ByVal idMonitoreoBcp As Int32) As DsRequerimientoBcp

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            ' Same query whose row count becomes totalRequerimientos in
            ' ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual.
            Return dao.ConsultarRequerimientosAsociadosActividadPorArea(idActividadCritica, idArea, idMonitoreoBcp)

        End Function

        ''' <summary>
        ''' Consulta la protección extente que requieren las categorías asociadas a una área
        ''' que ha sido seleccionada para monitoreo para su continuidad de negocio.
        ''' </summary>
        ''' <returns>Lista de áreas monitoreadas con la protección que requieren
        ''' tales como total de categorías y total de actividades críticas</returns>
        Public Function ConsultarProteccionExtenteDeCategoriasPorAreaEnMonitoreoActual(ByVal idArea As Int32, ByVal idMonitoreoBcp As Int32) As DsAreaMonitoreoBcp

            Dim idCategoria, cantidadReqs As Int32
            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim ds As DsAreaMonitoreoBcp
            Dim dsRequerimientos As DsRequerimientoBcp

            ds = dao.ConsultarProteccionExtenteDeCategoriasPorAreaEnMonitoreoActual(idArea, idMonitoreoBcp)

            For Each fila As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In ds.TblAreaMonitoreoBcp
                idCategoria = fila.idCategoriaBcp

                'Consulta todos los requerimientos asignados a un área a monitorear
                'según su asignación por categoría
                dsRequerimientos = dao.ConsultarRequerimientosAsociadosCategoriaPorArea(idCategoria, idArea, idMonitoreoBcp)
                ' Only the row count is used: the number of requirements of this category in this
                ' area and monitoring.
                cantidadReqs = dsRequerimientos.TblRequerimientoBcp.Count

                ' A zero count leaves totalRequerimientos as returned by the data layer.
                If (cantidadReqs <> 0) Then
                    fila.totalRequerimientos = cantidadReqs
                End If


            Next

            Return ds

        End Function


        ''' <summary>
        ''' Consulta los requerimientos asociados a una categoría dentro de una área
        ''' que ha sido seleccionada para monitoreo para su continuidad de negocio.
        ''' </summary>
        ''' <param name="idCategoriaBcp">Identificador de la categoría
        ''' <param name="idArea">Identificador de la area a la que se asocian los requerimientos
        ''' <returns>Lista de requerimientos asociados a la categoría</returns>
        Public Function ConsultarRequerimientosAsociadosACategoriaAndAreaEnMonitoreoActual(ByVal idCategoriaBcp As Int32, ByVal idArea As Int32, ByVal idMonitoreoBcp As Int32) As DsRequerimientoBcp

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            ' Same query whose row count becomes totalRequerimientos in
            ' ConsultarProteccionExtenteDeCategoriasPorAreaEnMonitoreoActual.
            Return dao.ConsultarRequerimientosAsociadosCategoriaPorArea(idCategoriaBcp, idArea, idMonitoreoBcp)

        End Function


        ''' <summary>
        ''' Consulta la protección extente que requieren las áreas que han sido
        ''' monitoreadas en el monitoreo actual para su continuidad de negocio.
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa monitoreada
        ''' <returns>Lista de áreas monitoreadas con la protección que requieren
        ''' tales como total de categorías y total de actividades críticas</returns>
        Public Function ConsultarAreasQueHanSidoMonitoreadas(ByVal idEmpresa As Int32) As DsAreaMonitoreoBcp

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Return dao.ConsultarAreasQueHanSidoMonitoreadas(idEmpresa)

        End Function


        ''' <summary>
        ''' Consulta los monitoreos históricos para los cuales un área dada fue monitoreada.
        ''' </summary>
        ''' <param name="idArea">Identificador del área en cuestión para la consulta de monitoreos históricos asociados</param>
        ''' <returns>Lista de monitoreos históricos</returns>
        Public Function ConsultarHistoricoMonitoreosPorArea(ByVal idArea As Int32) As DsHistoricoMonitoreo

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Return dao.ConsultarHistoricoMonitoreosPorArea(idArea)

        End Function


        ''' <summary>
        ''' Consulta los monitoreos históricos en los cuales el total del 
        ''' factor de riesgo de la oficina fue cambiando
        ''' </summary>
        ''' <param name="idOficina">Identificador de la oficina en cuestión para la consulta
        ''' de monitoreos históricos asociados</param>
        ''' <returns>Lista de monitoreos históricos</returns>
        Public Function ConsultarHistoricoMonitoreosPorOficina(ByVal idOficina As Int32) As DsHistoricoMonitoreo

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Return dao.ConsultarHistoricoMonitoreosPorOficina(idOficina)

        End Function

        ''' <summary>
        ''' Consulta la exposición a riesgo de requerimientos asociados a un área monitor
        ''' agrupada por categoría.
        ''' </summary>
        ''' <param name="idArea">Identificador del área</param>
        ''' <param name="idMonitoreoBcp">Identificador del monitoreo actual</param>
        ''' <returns>Lista de requerimientos con su respectiva exposición a riesgo
        ''' </returns>
        Public Function ConsultarExpoRiesgoDeAreaPorCategoria(ByVal idArea As Int32, _
                                                                  ByVal idCategoriaBcp As Int32, _
                                                                  ByVal idMonitoreoBcp As Int32) As DsAreaMonitoreoBcp

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim daoCat As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Dim ds, dsConsecutivo As DsRequerimientoCategoria
            Dim dsFactorRiesgoAreaBcp As New DsAreaMonitoreoBcp

            Dim idRequerimientoBcp As Integer
            Dim valorRta As Decimal
            Dim pesoCategoria As Decimal
            Dim valorotal, peso As Decimal

            ' Running sum over every requirement of the area. It starts at zero, so an area with
            ' no requirements yields 0.
            valorotal = 0

            ' This query takes no category. The category only enters through the weight looked up
            ' below.
            ds = dao.ConsultarRequerimientosAndValoresRtaAsociadosAArea(idArea, idMonitoreoBcp)

            For Each row As DsRequerimientoCategoria.TblRequerimientoCategoriaRow In ds.TblRequerimientoCategoria
                idRequerimientoBcp = row.idRequerimientoBcp
                valorRta = row.promedioValorRta

                ' Weight of this requirement inside the requested category.
                dsConsecutivo = daoCat.ConsultarPesoRequerimientoPorCategoria(idRequerimientoBcp, idCategoriaBcp)

                ' Only the first returned row is read, and the table must hold at least one row
                ' for the index to succeed. A null weight counts as 0, so that requirement adds
                ' nothing to the total.
                If (dsConsecutivo.TblRequerimientoCategoria(0).IspesoCategoriaNull) Then
                    pesoCategoria = 0
                Else
                    ' The weight is kept as a percentage. Dividing by 100 turns 25 into 0.25.
                    pesoCategoria = dsConsecutivo.TblRequerimientoCategoria(0).pesoCategoria / 100
                End If

                ' Example: weight 0.25 times average answer 3.2 gives 0.8. With a second
                ' requirement worth 1.5, the category total for the area is 2.3.
                peso = pesoCategoria * valorRta
                valorotal = valorotal + peso

            Next

            ' Builds a new one-row set with area, category, monitoring and the summed exposure.
            ' Nothing is stored by this method.
            dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp.AddTblAreaMonitoreoBcpRow(dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp.NewTblAreaMonitoreoBcpRow)
            dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp(0).idArea = idArea
            dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp(0).idCategoriaBcp = idCategoriaBcp
            dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp(0).valorExpoRiesgo = valorotal
            dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp(0).idMonitoreoBcp = idMonitoreoBcp

            Return dsFactorRiesgoAreaBcp


        End Function

        ''' <summary>
        ''' Stores one area-category exposure. It inserts when no row exists for that area, category
        ''' and monitoring, and updates otherwise. Only row 0 of the given set is read.
        ''' </summary>
        Protected Sub GuardarFactorExposicionAreaMonitoreo(ByVal factoresExposicionRiesgo As DsAreaMonitoreoBcp)

            Dim existeFactorExpoRiesgoDeRequerimiento As Integer
            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)

            existeFactorExpoRiesgoDeRequerimiento = dao.ConsultarSiExisteFactorRiesgoDeAreaAndCategoria(factoresExposicionRiesgo.TblAreaMonitoreoBcp(0).idArea, factoresExposicionRiesgo.TblAreaMonitoreoBcp(0).idCategoriaBcp, factoresExposicionRiesgo.TblAreaMonitoreoBcp(0).idMonitoreoBcp)


            ' A zero count means no row exists yet, so insert. Any other count updates, which
            ' keeps one row per area, category and monitoring.
            If (existeFactorExpoRiesgoDeRequerimiento = 0) Then
                dao.GuardarFactorExpoRiesgoDeAreaAndCategoria(factoresExposicionRiesgo.TblAreaMonitoreoBcp(0))
            Else
                dao.ActualizarFactorExpoRiesgoDeAreaAndCategoria(factoresExposicionRiesgo.TblAreaMonitoreoBcp(0))
            End If


        End Sub

        ''' <summary>
        ''' Consulta las áreas seleccionadas para monitoreo actual
        ''' </summary>
        ''' <returns>Lista de áreas seleccionadas para monitoreo actual
        ''' </returns>
        Public Function ConsultarAreasSeleccionadasEnMonitoreoActual(ByVal idMonitoreoBcp As Int32) As DsAreaMonitoreoBcp

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Return dao.ConsultarAreasSeleccionadasEnMonitoreo(idMonitoreoBcp)

        End Function


        ''' <summary>
        ''' Actualiza el estado del paso "Ver exposición a riesgo por área" en el monitoreo actual
        ''' a "Finalizado y Revisado".
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa monitoreada</param>
        Public Sub ActualizarEstadoPasoVerExpoRiesgoPorArea(ByVal idEmpresa As Int32)

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                ' Both state changes share one transaction. The step ends either finished and
                ' reviewed, or unchanged.
                db.BeginTran()

                ' The step passes through FinalizadoYEnviado before FinalizadoYRevisado, both on
                ' the open transaction in db.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ExpPorArea", EstadoPosible.FinalizadoYEnviado, db)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "ExpPorArea", EstadoPosible.FinalizadoYRevisado, db)

                db.CommitTran()

            Catch ex As Exception
                db.RollbackTran()
                Throw ex

            Finally
                db.Close()

            End Try

        End Sub

        ''' <summary>
        ''' Guarda el total de la exposición a riesgo de una área determinada
        ''' </summary>
        ''' <param name="idArea">Identificador de la área objectivo</param>
        ''' <param name="idMonitoreoBcp">Identificador del monitoreo actual</param>
        Public Sub GuardarValorTotalExpoRiesgoPorArea(ByVal idArea As Int32, _
                                                        ByVal idMonitoreoBcp As Int32)

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim valorTotal As Decimal

            ' The total comes from the data layer and is stored unchanged for the same area and
            ' monitoring.
            valorTotal = dao.ObtenerTotalExpoRiesgoPorArea(idArea, idMonitoreoBcp)
            dao.GuardarTotalFactorExpoRiesgoPorArea(idArea, idMonitoreoBcp, valorTotal)


        End Sub

        ''' <summary>
        ''' Consulta el ranking de exposición a riesgo del plan por área asociada a
        ''' oficinas y por unidades organizacionales 
        ''' </summary>
        ''' <param name="idMonitoreoBcp">Identificador del monitoreo actual</param>
        ''' <returns>Lista de áreas con su valor de exposición a riesgo</returns>
        Public Function ConsultarRankingExpoRiesgoPorAreaEnMonitoreoActual(ByVal idMonitoreoBcp As Int32) As DsAreaMonitoreoBcp

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Return dao.ConsultarRankingExpoRiesgoPorAreaEnMonitoreoActual(idMonitoreoBcp)

        End Function

        ''' <summary>
        ''' Consulta los monitoreos históricos para los cuales un área dada fue monitoreada.
        ''' </summary>
        ''' <param name="idArea">Identificador del área en cuestión para la consulta de monitoreos históricos asociados</param>
        ''' <returns>Lista de monitoreos históricos</returns>
        Public Function ConsultarHistoricoMonitoreosExpoRiesgoPorArea(ByVal idArea As Int32) As DsHistoricoMonitoreo

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Return dao.ConsultarHistoricoMonitoreosExpoRiesgoPorArea(idArea)

        End Function

        ''' <summary>
        ''' Calcula el valor de exposición a riesgo por área estableciendo la relación
        ''' de exposición de cada uno de sus requerimientos asociados.
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="idMonitoreoBcp">Identificador del monitoreo actual</param>
        Public Sub CalcularExposicionARiesgoDeAreaAndCategoria(ByVal idEmpresa As Integer, _
                                                               ByVal idMonitoreoBcp As Integer)

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim dsAreas As DsAreaMonitoreoBcp
            Dim dsCategorias As DsCategoriaBcp
            Dim dsFactorRiesgo, dsFactorRiesgoArea As DsAreaMonitoreoBcp
            Dim gestorCat As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance()

            ' Every selected area is paired with every selected category. For example, 3 areas and
            ' 4 categories give 12 computations and 12 saves.
            dsAreas = dao.ConsultarAreasSeleccionadasEnMonitoreo(idMonitoreoBcp)
            dsCategorias = gestorCat.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)

            dsFactorRiesgo = New DsAreaMonitoreoBcp
            Dim valorOficina As Decimal
            valorOficina = 0

            For Each categoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp

                For Each area As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dsAreas.TblAreaMonitoreoBcp

                    ' One-row result holding the summed weighted exposure of this area for this
                    ' category.
                    dsFactorRiesgoArea = ConsultarExpoRiesgoDeAreaPorCategoria(area.idArea, categoria.idCategoriaBcp, idMonitoreoBcp)

                    'No se agregan columnas informativas
                    dsFactorRiesgo.TblAreaMonitoreoBcp.AddTblAreaMonitoreoBcpRow(dsFactorRiesgo.TblAreaMonitoreoBcp.NewTblAreaMonitoreoBcpRow)
                    ' Only row 0 is filled, and GuardarFactorExposicionAreaMonitoreo reads only
                    ' row 0. Each pass therefore saves the pair just computed.
                    dsFactorRiesgo.TblAreaMonitoreoBcp(0).idArea = area.idArea
                    dsFactorRiesgo.TblAreaMonitoreoBcp(0).idCategoriaBcp = categoria.idCategoriaBcp
                    dsFactorRiesgo.TblAreaMonitoreoBcp(0).idMonitoreoBcp = idMonitoreoBcp
                    ' Only the summed exposure is taken from the computed result. The other fields
                    ' come from the loop variables.
                    dsFactorRiesgo.TblAreaMonitoreoBcp(0).valorExpoRiesgo = dsFactorRiesgoArea.TblAreaMonitoreoBcp(0).valorExpoRiesgo
                    GuardarFactorExposicionAreaMonitoreo(dsFactorRiesgo)

                Next

            Next

            ' Both consolidations run only after every area-category factor has been saved. Areas
            ' are consolidated first, then categories.
            CalcularConsolidadoExpoARiesgoDeAreasSegunCategoria(idEmpresa, idMonitoreoBcp)
            CalcularConsolidadoExpoARiesgoDeCategoriaSegunAreas(idEmpresa, idMonitoreoBcp)

        End Sub

        ''' <summary>
        ''' Consolidates each category over all areas of one monitoring in three passes. It stores
        ''' the totals, then each category's percentage share of the plan total, then a rank by
        ''' descending exposure.
        ''' </summary>
        Protected Sub CalcularConsolidadoExpoARiesgoDeCategoriaSegunAreas(ByVal idEmpresa As Int32, ByVal idMonitoreoBcp As Int32)

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim daoCat As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
            Dim rankingExpoRiesgoCat As Int32
            Dim dsCategoriasRank As DsCategoriaMonitoreoBcp
            Dim dsCategorias As DsCategoriaBcp
            Dim gestorCat As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance()

            Dim valorExpoRiesgoCategoria As Decimal
            Dim valorExpoRiesgoPlan As Decimal


            valorExpoRiesgoPlan = 0
            dsCategorias = gestorCat.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)

            'Almacenar los valores totales del plan por categoría de riesgo
            For Each categoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp

                valorExpoRiesgoCategoria = dao.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAArea(categoria.idCategoriaBcp, idMonitoreoBcp) 'Para todas las áreas
                valorExpoRiesgoPlan = valorExpoRiesgoPlan + valorExpoRiesgoCategoria

                ' Count of stored rows for this category and monitoring. Zero means insert, and
                ' any other value means update.
                rankingExpoRiesgoCat = daoCat.ContarCategoriaEnTablaExpoRiesgoCategoriaEnArea(categoria.idCategoriaBcp, idMonitoreoBcp)

                If (rankingExpoRiesgoCat = 0) Then
                    daoCat.GuardarExposicionRiesgosDelPlanPorCategoriaRiesgosegunAreas(valorExpoRiesgoCategoria, categoria.idCategoriaBcp, idMonitoreoBcp)
                Else
                    daoCat.ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunAreas(valorExpoRiesgoCategoria, categoria.idCategoriaBcp, idMonitoreoBcp)
                End If

            Next

            'Calcular la ponderación de cada categoría respecto al riesgo del plan
            For Each categoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp

                ' Reads the same total as the first pass. When no total changes in between, the
                ' shares of all categories add up to 100.
                valorExpoRiesgoCategoria = dao.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAArea(categoria.idCategoriaBcp, idMonitoreoBcp)

                Dim valorPonderacion As Decimal
                ' The plan total is complete only after the first loop, which is why the shares
                ' are a separate pass. Example: 12.5 out of a plan total of 50 gives 25. A plan
                ' total of 0 gives a share of 0.
                If valorExpoRiesgoPlan = 0 Then
                    valorPonderacion = 0
                Else
                    valorPonderacion = (valorExpoRiesgoCategoria / valorExpoRiesgoPlan) * 100
                End If

                daoCat.GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorAreas(valorPonderacion, categoria.idCategoriaBcp, idMonitoreoBcp)

            Next

            ' Rows come back from highest to lowest exposure, and the ranks below follow that
            ' order.
            dsCategoriasRank = daoCat.ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteVistaPorAreas(idMonitoreoBcp)

            'Almacenar un ranking de exposición a riesgo del plan por categoría en monitoreo actual
            Dim rankingExpoRiesgoCategoria As Int32
            ' Rank 1 goes to the first row, the highest exposure. Equal values still get
            ' consecutive ranks, in the order the query returns them.
            rankingExpoRiesgoCategoria = 1
            For Each categoria As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsCategoriasRank.TblCategoriaMonitoreoBcp

                daoCat.GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoVistaPorAreas(rankingExpoRiesgoCategoria, categoria.idCategoriaBcp, idMonitoreoBcp)
                rankingExpoRiesgoCategoria = rankingExpoRiesgoCategoria + 1

            Next

        End Sub

        ''' <summary>
        ''' Consolidates each area over all categories of one monitoring, using the same three
        ''' passes: totals, percentage shares, then ranks.
        ''' </summary>
        Protected Sub CalcularConsolidadoExpoARiesgoDeAreasSegunCategoria(ByVal idEmpresa As Int32, ByVal idMonitoreoBcp As Int32)

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim daoCat As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Dim dsAreas As DsAreaMonitoreoBcp
            Dim dsAreasRanking As DsAreaMonitoreoBcp
            Dim gestorCat As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance()

            Dim valorExpoRiesgoArea As Decimal
            Dim valorExpoRiesgoPlan, valorPonderacionCategoria As Decimal
            valorExpoRiesgoPlan = 0

            dsAreas = dao.ConsultarAreasSeleccionadasEnMonitoreo(idMonitoreoBcp)

            'Almacenar los valores totales del plan por área
            For Each area As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dsAreas.TblAreaMonitoreoBcp

                ' Total exposure of the area summed over its categories. It also feeds the plan
                ' total used for the shares.
                valorExpoRiesgoArea = dao.ObtenerTotalExpoRiesgoPorAreaSegunCategorias(area.idArea, idMonitoreoBcp)
                valorExpoRiesgoPlan = valorExpoRiesgoPlan + valorExpoRiesgoArea
                ' The same area total is written twice: once as the plan value per area and once
                ' as the area's total factor.
                dao.ActualizarExposicionRiesgosDelPlanPorArea(valorExpoRiesgoArea, area.idArea, idMonitoreoBcp)
                dao.GuardarTotalFactorExpoRiesgoPorArea(area.idArea, idMonitoreoBcp, valorExpoRiesgoArea)

            Next

            'Calcular la ponderación de cada área respecto al riesgo del plan
            For Each area As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dsAreas.TblAreaMonitoreoBcp

                ' Same query as in the first pass, so the shares of all areas add up to 100 when
                ' no total changes in between. Example: 20 out of 80 gives 25. A plan total of 0
                ' gives a share of 0.
                valorExpoRiesgoArea = dao.ObtenerTotalExpoRiesgoPorAreaSegunCategorias(area.idArea, idMonitoreoBcp)
                If valorExpoRiesgoPlan = 0 Then
                    valorPonderacionCategoria = 0
                Else
                    valorPonderacionCategoria = (valorExpoRiesgoArea / valorExpoRiesgoPlan) * 100
                End If

                dao.GuardarPonderacionExposicionRiesgosDelPlanPorArea(valorPonderacionCategoria, area.idArea, idMonitoreoBcp)

            Next

            ' Rows come back from highest to lowest exposure, and the ranks below follow that
            ' order.
            dsAreasRanking = dao.ConsultarExposicionRiesgosDelPlanPorAreaDescendente(idMonitoreoBcp)

            'Almacenar un ranking de exposición a riesgo del plan por área en monitoreo actual
            Dim rankingExpoRiesgoArea As Int32
            ' Rank 1 goes to the highest exposure. Equal values still get consecutive ranks, in
            ' the order returned.
            rankingExpoRiesgoArea = 1
            For Each area As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dsAreasRanking.TblAreaMonitoreoBcp

                dao.GuardarRankingExposicionRiesgosDelPlanPorArea(rankingExpoRiesgoArea, area.idArea, idMonitoreoBcp)
                rankingExpoRiesgoArea = rankingExpoRiesgoArea + 1

            Next

        End Sub


        Public Function ObtenerPonderacionExpoRiesgoPorAreaSegunCategorias(ByVal idArea As Int32, ByVal idMonitoreoBcp As Int32) As Decimal

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Return dao.ObtenerPonderacionExpoRiesgoPorAreaSegunCategorias(idArea, idMonitoreoBcp)

        End Function

        Public Function ObtenerRankingExpoRiesgoPorAreaSegunCategorias(ByVal idArea As Int32, ByVal idMonitoreoBcp As Int32) As Int32

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Return dao.ObtenerRankingExpoRiesgoPorAreaSegunCategorias(idArea, idMonitoreoBcp)

        End Function

        Public Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAArea(ByVal idCategoriaBcp As Int32, ByVal idMonitoreoBcp As Int32) As Decimal

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Return dao.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAArea(idCategoriaBcp, idMonitoreoBcp)

        End Function

        ''' <summary>
        ''' Calcula el valor de exposición a riesgo por área estableciendo la relación
        ''' de exposición de cada uno de sus requerimientos asociados.
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="idMonitoreoBcp">Identificador del monitoreo actual</param>
        ''' <param name="idArea">Identificador del área</param>
        Public Sub CalcularExposicionARiesgoDeRequerimientosPorArea(ByVal idEmpresa As Int32, _
                                                     ByVal idMonitoreoBcp As Int32, _
                                                     ByVal idArea As Int32)

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim gestorCat As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance()
            Dim dsCategorias As DsCategoriaBcp
            Dim dsTipoAreas As DsTipoAreaMonitoreo
            Dim dsFactorRiesgo As DsAreaMonitoreoBcp
            Dim valorFactorExpoRiesgoTotal As Decimal

            dsCategorias = gestorCat.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
            dsTipoAreas = New DsTipoAreaMonitoreo
            valorFactorExpoRiesgoTotal = 0

            ' Each call saves one factor per requirement of the area for this category. The
            ' returned set is not used afterwards.
            For Each categoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp

                dsFactorRiesgo = ConsultarExpoRiesgoDeRequerimientosPorArea(idArea, _
                                                                            categoria.idCategoriaBcp, _
                                                                            idMonitoreoBcp)

            Next

            ' Both consolidations run after the requirement factors of every category have been
            ' saved. Requirements are consolidated first, then categories.
            CalcularConsolidadoExpoARiesgoDeRequerimientosPorAreas(idEmpresa, idMonitoreoBcp, idArea)
            CalcularConsolidadoExpoARiesgoDeReqPorAreasAndCategorias(idEmpresa, idMonitoreoBcp, idArea)

        End Sub


        ''' <summary>
        ''' Consulta la exposición a riesgo de requerimientos asociados a un área monitor
        ''' agrupada por categoría.
        ''' </summary>
        ''' <param name="idArea">Identificador del área</param>
        ''' <param name="idCategoriaBcp">Identificador de la categoría</param>
        ''' <param name="idMonitoreoBcp">Identificador del monitoreo actual</param>
        ''' <returns>Lista de requerimientos con su respectiva exposición a riesgo
        ''' </returns>
        Public Function ConsultarExpoRiesgoDeRequerimientosPorArea(ByVal idArea As Int32, _
                                                                  ByVal idCategoriaBcp As Int32, _
                                                                  ByVal idMonitoreoBcp As Int32) As DsAreaMonitoreoBcp

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim daoCat As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

            Dim ds, dsConsecutivo As DsRequerimientoCategoria
            Dim dsFactorRiesgoAreaBcp As New DsAreaMonitoreoBcp

            Dim idRequerimientoBcp As Integer
            Dim valorRta, pesoCategoria As Decimal
            Dim valorTotal, valorPeso As Decimal


            ' All requirements of the area are returned with their average answers, whatever the
            ' category.
            ds = dao.ConsultarRequerimientosAndValoresRtaAsociadosAArea(idArea, idMonitoreoBcp)

            For Each row As DsRequerimientoCategoria.TblRequerimientoCategoriaRow In ds.TblRequerimientoCategoria
                idRequerimientoBcp = row.idRequerimientoBcp
                valorRta = row.promedioValorRta

                dsConsecutivo = daoCat.ConsultarPesoRequerimientoPorCategoria(idRequerimientoBcp, idCategoriaBcp)

                ' Only the first returned row is read, and at least one row must exist. A null
                ' weight counts as 0. A stored percentage such as 40 becomes 0.4.
                If (dsConsecutivo.TblRequerimientoCategoria(0).IspesoCategoriaNull) Then
                    pesoCategoria = 0
                Else
                    pesoCategoria = dsConsecutivo.TblRequerimientoCategoria(0).pesoCategoria / 100
                End If

                ' Example: weight 0.4 times average answer 2.5 gives 1.0 for this requirement in
                ' this category.
                valorPeso = pesoCategoria * valorRta
                valorTotal = valorTotal + valorPeso

                ' A row is appended on each pass, but row 0 is the one filled and saved. Each save
                ' therefore carries the current requirement's values.
                dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp.AddTblAreaMonitoreoBcpRow(dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp.NewTblAreaMonitoreoBcpRow)
                dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp(0).idArea = idArea
                dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp(0).idCategoriaBcp = idCategoriaBcp
                ' Stores the requirement's own weighted value, not the running total.
                dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp(0).valorExpoRiesgo = valorPeso
                dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp(0).idMonitoreoBcp = idMonitoreoBcp
                dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp(0).idRequerimientoBcp = idRequerimientoBcp

                GuardarFactorExposicionRequerimientosPorArea(dsFactorRiesgoAreaBcp.TblAreaMonitoreoBcp(0))

            Next

            Return dsFactorRiesgoAreaBcp

        End Function

        ''' <summary>
        ''' Guarda el factor de expo a riesgo de un requerimiento filtrado
        ''' por el área monitoreada actual y el tipo de área monitoreada
        ''' y agrupado por categoría
        ''' </summary>
        ''' <param name="factoresExposicionRiesgo">Tabla con el requerimiento agrupado por categoría</param>
        Protected Sub GuardarFactorExposicionRequerimientosPorArea(ByVal factoresExposicionRiesgo As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow)

            Dim existeFactorExpoRiesgoDeRequerimiento As Integer
            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)

            ' The existence check is keyed by the fields of the given row. Zero means insert, and
            ' any other value means update, so one row is kept per key.
            existeFactorExpoRiesgoDeRequerimiento = dao.ConsultarSiExisteFactorRiesgoDeRequerimientoPorArea(factoresExposicionRiesgo)

            If (existeFactorExpoRiesgoDeRequerimiento = 0) Then
                dao.GuardarFactorExpoRiesgoDeRequerimientoPorArea(factoresExposicionRiesgo)
            Else
                dao.ActualizarFactorExpoRiesgoDeRequerimientoPorArea(factoresExposicionRiesgo)
            End If


        End Sub

        'Se almacena las áreas con su valores de exposición a riesgo y los valores
        'de exposición a riesgo de un requerimiento que pertenece a una categoría dada 
        Protected Sub CalcularConsolidadoExpoARiesgoDeReqPorAreasAndCategorias(ByVal idEmpresa As Int32, ByVal idMonitoreoBcp As Int32, ByVal idArea As Int32)

            ' Works on one area. For each category it stores the total over that area's
            ' requirements, then each category's percentage share, then ranks.
            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim daoCat As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
            Dim rankingExpoRiesgoCat As Int32
            Dim dsCategoriasRank As DsCategoriaMonitoreoBcp
            Dim dsCategorias As DsCategoriaBcp
            Dim gestorCat As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance()

            Dim valorExpoRiesgoCategoria As Decimal
            Dim valorExpoRiesgoPlan, valorPonderacion As Decimal
            valorExpoRiesgoPlan = 0
            dsCategorias = gestorCat.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)

            'Almacenar los valores totales del plan por categoría de riesgo
            'asociado a requerimientos pertenecientes a una área
            For Each categoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp

                valorExpoRiesgoCategoria = dao.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeArea(categoria.idCategoriaBcp, _
                                                                                                  idMonitoreoBcp, _
                                                                                                  idArea)

                valorExpoRiesgoPlan = valorExpoRiesgoPlan + valorExpoRiesgoCategoria

                ' Count of stored rows for this category, monitoring and area. Zero means insert,
                ' and any other value means update.
                rankingExpoRiesgoCat = dao.ContarCategoriaEnTablaExpoRiesgoReqCategoriaArea(categoria.idCategoriaBcp, _
                                                                                                 idMonitoreoBcp, _
                                                                                                 idArea)

                If (rankingExpoRiesgoCat = 0) Then
                    dao.GuardarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeArea(valorExpoRiesgoCategoria, _
                                                                                           categoria.idCategoriaBcp, _
                                                                                           idMonitoreoBcp, _
                                                                                           idArea)
                Else
                    dao.ActualizarExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeArea(valorExpoRiesgoCategoria, _
                                                                                                categoria.idCategoriaBcp, _
                                                                                                idMonitoreoBcp, _
                                                                                                 idArea)

                End If

            Next

            'Calcular la ponderación de cada requerimiento de categoría respecto al riesgo del plan
            For Each categoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp

                ' Same query as in the first pass, so the category shares within this area add up
                ' to 100 when no total changes in between.
                valorExpoRiesgoCategoria = dao.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAReqDeArea(categoria.idCategoriaBcp, _
                                                                                                  idMonitoreoBcp, _
                                                                                                  idArea)

                ' Example: 3 out of a plan total of 12 gives 25. A plan total of 0 gives a share
                ' of 0.
                If valorExpoRiesgoPlan = 0 Then
                    valorPonderacion = 0
                Else
                    valorPonderacion = (valorExpoRiesgoCategoria / valorExpoRiesgoPlan) * 100
                End If

                daoCat.GuardarPonderacionExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqAsociadosAArea(valorPonderacion, _
                                                                                         categoria.idCategoriaBcp, _
                                                                                         idMonitoreoBcp, _
                                                                                         idArea)
            Next

            ' Rows come back from highest to lowest exposure for this area. Rank 1 goes to the
            ' first row, and ties get consecutive ranks in the order returned.
            dsCategoriasRank = daoCat.ConsultarExposicionRiesgosDelPlanPorCategoriaRiesgoDescendenteSegunReqAsociadosAArea(idMonitoreoBcp, idArea)

            'Almacenar un ranking de exposición a riesgo del plan por categoría en monitoreo actual
            Dim rankingExpoRiesgoCategoria As Int32
            rankingExpoRiesgoCategoria = 1
            For Each categoria As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsCategoriasRank.TblCategoriaMonitoreoBcp

                daoCat.GuardarRankingExposicionRiesgosDelPlanPorCategoriaRiesgoSegunReqDeArea(rankingExpoRiesgoCategoria, _
                                                                                               categoria.idCategoriaBcp, _
                                                                                               idMonitoreoBcp, _
                                                                                               idArea)
                rankingExpoRiesgoCategoria = rankingExpoRiesgoCategoria + 1

            Next

        End Sub


        'Se almacena las áreas con sus requerimientos asociados y con
        'sus respectivos valores de exposición a riesgo
        Protected Sub CalcularConsolidadoExpoARiesgoDeRequerimientosPorAreas(ByVal idEmpresa As Int32, ByVal idMonitoreoBcp As Int32, ByVal idArea As Int32)

            ' Works on one area. For each requirement it stores the total over its categories,
            ' then its percentage share, then a rank.
            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim daoCat As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
            Dim rankingExpoRiesgoCat As Int32
            Dim dsRequerimientosRank As DsRequerimientoBcp
            Dim dsRequerimientos As DsRequerimientoBcp
            Dim gestorCat As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance()

            Dim valorExpoRiesgoReq As Decimal
            Dim valorExpoRiesgoPlan, valorPonderacionCategoria As Decimal
            valorExpoRiesgoPlan = 0

            dsRequerimientos = dao.ConsultarRequerimientosAsociadosAArea(idMonitoreoBcp, idArea)

            'Almacenar los valores totales del plan por requerimiento
            'asociado a una área
            For Each requerimiento As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimientos.TblRequerimientoBcp

                valorExpoRiesgoReq = dao.ObtenerTotalExpoRiesgoPorReqDeAreaSegunCategoria(requerimiento.idRequerimientoBcp, _
                                                                                          idMonitoreoBcp, _
                                                                                          idArea)
                valorExpoRiesgoPlan = valorExpoRiesgoPlan + valorExpoRiesgoReq

                ' Count of stored rows for this requirement, area and monitoring. Zero means
                ' insert, and any other value means update.
                rankingExpoRiesgoCat = dao.ContarRequerimientoEnTablaExpoRiesgoReqArea(idMonitoreoBcp, _
                                                                                       idArea, _
                                                                                       requerimiento.idRequerimientoBcp)

                If (rankingExpoRiesgoCat = 0) Then
                    dao.GuardarExposicionRiesgosDelPlanPorRequerimientoAsociadoAArea(valorExpoRiesgoReq, _
                                                                                           requerimiento.idRequerimientoBcp, _
                                                                                           idMonitoreoBcp, _
                                                                                           idArea)
                Else
                    dao.ActualizarExposicionRiesgosDelPlanPorRequerimientoAsociadoAArea(valorExpoRiesgoReq, _
                                                                                        requerimiento.idRequerimientoBcp, _
                                                                                           idMonitoreoBcp, _
                                                                                           idArea)
                End If

            Next

            'Calcular la ponderación de cada requerimiento respecto al riesgo del plan
            For Each requerimiento As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimientos.TblRequerimientoBcp

                ' The numerator comes from
                ' ObtenerTotalExpoRiesgoPorRequerimientoDeAreaSegunCategorias. The plan total was
                ' summed from ObtenerTotalExpoRiesgoPorReqDeAreaSegunCategoria in the first pass.
                ' Changing either method changes the shares.
                valorExpoRiesgoReq = dao.ObtenerTotalExpoRiesgoPorRequerimientoDeAreaSegunCategorias(requerimiento.idRequerimientoBcp, _
                                                                                                     idMonitoreoBcp, _
                                                                                                     idArea)
                ' Example: 5 out of a plan total of 20 gives 25. A plan total of 0 gives a
                ' share of 0.
                If valorExpoRiesgoPlan = 0 Then
                    valorPonderacionCategoria = 0
                Else
                    valorPonderacionCategoria = (valorExpoRiesgoReq / valorExpoRiesgoPlan) * 100
                End If

                dao.GuardarPonderacionExposicionRiesgosDelPlanPorAreaAndRequerimiento(valorPonderacionCategoria, _
                                                                                      requerimiento.idRequerimientoBcp, _
                                                                                      idMonitoreoBcp, _
                                                                                      idArea)

            Next

            ' Rows come back from highest to lowest exposure for this area. Rank 1 goes to the
            ' first row, and ties get consecutive ranks in the order returned.
            dsRequerimientosRank = dao.ConsultarExposicionRiesgosDelPlanPorRequerimientoDeAreaDescendente(idMonitoreoBcp, idArea)

            'Almacenar un ranking de exposición a riesgo del plan por requerimiento en monitoreo actual
            Dim rankingExpoRiesgoArea As Int32
            rankingExpoRiesgoArea = 1
            For Each requerimiento As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimientosRank.TblRequerimientoBcp

                dao.GuardarRankingExposicionRiesgosDelPlanPorReqDeArea(rankingExpoRiesgoArea, _
                                                                       requerimiento.idRequerimientoBcp, _
                                                                       idMonitoreoBcp, _
                                                                       idArea)
                rankingExpoRiesgoArea = rankingExpoRiesgoArea + 1

            Next

        End Sub

        Public Function ConsultarRequerimientosAsociadosAArea(ByVal idMonitoreoBcp As Int32, ByVal idArea As Int32) As DsRequerimientoBcp

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Return dao.ConsultarRequerimientosAsociadosAArea(idMonitoreoBcp, idArea)

        End Function

        Public Function ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorArea(ByVal idRequerimientoBcp As Int32, ByVal idCategoriaBcp As Int32, ByVal idMonitoreoBcp As Integer, ByVal idArea As Int32) As DsAreaMonitoreoBcp

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)

            Return dao.ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorArea(idRequerimientoBcp, idCategoriaBcp, idMonitoreoBcp, idArea)

        End Function

        Public Function ObtenerPonderacionExpoRiesgoDeReqAsociadoAreaSegunCategorias(ByVal idRequerimiento As Int32, ByVal idMonitoreoBcp As Int32, ByVal idArea As Int32) As Decimal

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Return dao.ObtenerPonderacionExpoRiesgoDeReqAsociadoAreaSegunCategorias(idRequerimiento, idMonitoreoBcp, idArea)

        End Function

        Public Function ObtenerRankingExpoRiesgoDeReqAsociadoAreaSegunCategorias(ByVal idRequerimientoBcp As Int32, ByVal idMonitoreoBcp As Int32, ByVal idArea As Int32) As Int32

            Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Return dao.ObtenerRankingExpoRiesgoDeReqAsociadoAreaSegunCategorias(idRequerimientoBcp, idMonitoreoBcp, idArea)

        End Function


    End Class
End Namespace
