' Coordinates business-continuity monitoring for a company through a lazily created single
' instance that gets its data access objects from LocalizadorAccesoDatos. Methods that write
' several tables take an IDataBase from the locator and begin a transaction. They pass that same
' db to the data calls, commit at the end, and on any exception roll back and rethrow, with the
' connection closed in Finally either way. GenerarGuiaCumplimientoBcp is called only from inside
' GuardarOficinaDeMonitoreo's transaction, so the office link and its compliance guide rows commit
' or roll back together. The read methods hand the query straight to the data layer, and
' ConsultarAreasOficinasSeleccionadasParaMonitoreo also adds answered and select-all flags to the
' rows it returns.
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace GestorBCP
    Public Class GestorMonitoreoBcp
        ''' <summary>
        ''' Holds the one instance that getInstance creates. The private constructor below means
        ''' callers cannot create another one with New.
        ''' </summary>
        Private Shared instance As GestorMonitoreoBcp = Nothing

        Private Sub New()

        End Sub

        ''' <summary>
        ''' Creates the instance on the first call and returns that same object on every later call.
        ''' </summary>
        Public Shared Function getInstance() As GestorMonitoreoBcp
            If IsNothing(instance) Then
                instance = New GestorMonitoreoBcp
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Runs the query without a transaction, because no db is passed to the data call.
        ''' </summary>
        Public Function CargarMonitoreoActualDeBcp(ByVal idEmpresa As Integer) As DsMonitoreoBcp
            Dim daoMonitoreo As IDaoMonitoreoBcp
            daoMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoBcp)
            Return daoMonitoreo.CargarMonitoreoActualDeBcp(idEmpresa)
        End Function
        Public Sub ActualizarEstadoMonitoreoBcpPorIdMonitoreo(ByVal idMonitoreo As Integer, ByVal estado As Integer)
            Dim daoMonitoreo As IDaoMonitoreoBcp
            daoMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoBcp)
            daoMonitoreo.ActualizarEstadoMonitoreoBcpPorIdMonitoreo(idMonitoreo, estado)
        End Sub
        ''' <summary>
        ''' Opens a new monitoring inside one transaction and returns the id that the data layer
        ''' gives the new row. The order is: refresh the model selection if the risk model changed,
        ''' then re-flag the existing monitorings, then insert the new one.
        ''' </summary>
        Public Function AbrirNuevoMonitoreoDeCumplimiento(ByVal monitoreoActual As DsMonitoreoBcp)
            Dim daoMonitoreo As IDaoMonitoreoBcp
            daoMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoBcp)
            Dim daoModeloRiesgo As IDaoModeloRiesgoBcp
            daoModeloRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgoBcp)
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim idMonitoreoNuevo As Integer
            Try
                db.BeginTran()
                ' Only the first row is read. If the table is empty, this line throws, and the
                ' catch rolls back and rethrows.
                Dim idEmpresa As Integer = monitoreoActual.TblMonitoreoBcp(0).idEmpresa
                ' This check is not given db, unlike the update it decides on at the next step.
                Dim dsModeloRiesgo As DsModRiesgo = daoModeloRiesgo.ConsultarCambioModeloRiesgoRespectoAultimoMonitoreo(idEmpresa)
                If dsModeloRiesgo.TblModRiesgo.Count > 0 Then
                    daoModeloRiesgo.ActualizarSeleccionModeloParaNuevoMonitoreo(idEmpresa, db)
                End If

                Dim dsMonitoreos As DsMonitoreoBcp
                dsMonitoreos = daoMonitoreo.ConsultarMonitoreosExistentesPorEmpresa(idEmpresa, db)

                ' Only monitorings with a non-null anterior flag are touched. True goes to
                ' CambiarUltimoMonitoreo, False goes to ActualizarUltimoMonitoreo, and rows where
                ' the flag is null are left as they are.
                If dsMonitoreos.TblMonitoreoBcp.Count > 0 Then
                    For Each monitoreo As DsMonitoreoBcp.TblMonitoreoBcpRow In dsMonitoreos.TblMonitoreoBcp
                        If Not monitoreo.IsanteriorNull Then
                            If monitoreo.anterior = True Then
                                daoMonitoreo.CambiarUltimoMonitoreo(monitoreo.idMonitoreoBcp, db)
                            ElseIf monitoreo.anterior = False Then
                                daoMonitoreo.ActualizarUltimoMonitoreo(monitoreo.idMonitoreoBcp, db)
                            End If
                        End If
                    Next
                End If
                ' The insert comes last, so the existing rows have already been re-flagged before
                ' the new monitoring exists.
                idMonitoreoNuevo = daoMonitoreo.AbrirNuevoMonitoreoDeCumplimiento(monitoreoActual, db)
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
            ' This is reached only after a commit. On failure the exception is rethrown, so no id
            ' is returned.
            Return idMonitoreoNuevo
        End Function

        Public Function ConsultarAreasConTipoAreaAsociadaPorEmpresa(ByVal idEmpresa As Integer) As DsAreaOrganizacional
            Dim daoMonitoreoBcp As IDaoMonitoreoBcp
            daoMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoBcp)
            Return daoMonitoreoBcp.ConsultarAreasConTipoAreaAsociadaPorEmpresa(idEmpresa)
        End Function

        ''' <summary>
        ''' Area, monitoring and office are all taken from the first row only. Each link is inserted
        ''' only if the lookup finds none. The guide is generated only when the office link is newly
        ''' created, so calling this again for the same office and monitoring adds no rows.
        ''' </summary>
        Public Sub GuardarOficinaDeMonitoreo(ByVal areaOficina As DsOficinaMonitoreoBcp)
            Dim daoAreaMonitoreoBcp As IDaoAreaMonitoreoBcp
            daoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim daoOficinaMonitoreoBcp As IDaoOficinaMonitoreoBcp
            daoOficinaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaMonitoreoBcp)
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                db.BeginTran()
                Dim idArea As Integer = areaOficina.TblOficinaMonitoreoBcp(0).idArea
                Dim idMonitoreo As Integer = areaOficina.TblOficinaMonitoreoBcp(0).idMonitoreoBcp
                Dim dsAreaMonitoreo As DsAreaMonitoreoBcp
                dsAreaMonitoreo = daoAreaMonitoreoBcp.ConsultarRelacionAreaMonitoreoActual(idArea, idMonitoreo, db)
                If dsAreaMonitoreo.TblAreaMonitoreoBcp.Count = 0 Then
                    daoAreaMonitoreoBcp.GuardarRelacionAreaMonitoreoBcpActual(idArea, idMonitoreo, db)
                End If
                Dim idOficina As Integer = areaOficina.TblOficinaMonitoreoBcp(0).idOficina
                Dim dsActividadOficina As DsOficinaMonitoreoBcp
                dsActividadOficina = daoOficinaMonitoreoBcp.ConsultarRelacionOficinaMonitoreoActual(idOficina, idMonitoreo, db)
                If dsActividadOficina.TblOficinaMonitoreoBcp.Count = 0 Then
                    daoOficinaMonitoreoBcp.GuardarRelacionOficinaMonitoreoActual(idOficina, idArea, idMonitoreo, db)
                    'al guardar la relacion se debe generar la guia de cumplimiento
                    GenerarGuiaCumplimientoBcp(areaOficina, db)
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
        ''' Builds the compliance guide for one office. It loads the area's key activities and
        ''' requirements, stamps each row with the area, office and monitoring ids from the first
        ''' row of areaOficina, and saves it. It must run on the caller's open transaction db.
        ''' </summary>
        Private Sub GenerarGuiaCumplimientoBcp(ByVal areaOficina As DsOficinaMonitoreoBcp, ByVal db As IDataBase)
            Dim daoAreaMonitoreoBcp As IDaoAreaMonitoreoBcp
            daoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
            Dim daoGuiaCumplimientoRequerimiento As IDaoGuiaCumplimientoRequerimiento
            daoGuiaCumplimientoRequerimiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoRequerimiento)
            Dim daoOficinaMonitoreoBcp As IDaoOficinaMonitoreoBcp
            daoOficinaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaMonitoreoBcp)
            Dim dsActividades As DsGuiaCumplimientoRequerimiento
            Dim dsActividadOficina As DsActividadOficina
            dsActividades = daoAreaMonitoreoBcp.ConsultarActividadesClaveAndRequerimientosParaGuia(areaOficina.TblOficinaMonitoreoBcp(0).idArea, db)
            For Each actividad As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow In dsActividades.TblGuiaCumplimientoRequerimiento.Rows
                actividad.idArea = areaOficina.TblOficinaMonitoreoBcp(0).idArea
                actividad.idOficina = areaOficina.TblOficinaMonitoreoBcp(0).idOficina
                actividad.idMonitoreoBcp = areaOficina.TblOficinaMonitoreoBcp(0).idMonitoreoBcp
                daoGuiaCumplimientoRequerimiento.GuardarFilaGuiaCumplimientoRequerimiento(actividad, db)
                ' The existence check runs for each activity, so an activity already linked to
                ' this office, or repeated in the result, gets no second link.
                dsActividadOficina = daoOficinaMonitoreoBcp.ConsultarExistenciaRelacionOficinaActividad(actividad.idActividadCritica, areaOficina.TblOficinaMonitoreoBcp(0).idOficina, db)
                'insertamos la relacion si no existe una
                If dsActividadOficina.TblActividadOficina.Count = 0 Then
                    daoOficinaMonitoreoBcp.GuardarRelacioActividadOficina(actividad, db)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Returns the offices chosen for a monitoring. Each office is marked respondida when every
        ''' one of its guide rows has a non-zero idRespuestaEmpresa. The first row also carries
        ''' seleccionTodo, which says whether every office is selected for printing.
        ''' </summary>
        Public Function ConsultarAreasOficinasSeleccionadasParaMonitoreo(ByVal idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp
            Dim daoOficinaMonitoreoBcp As IDaoOficinaMonitoreoBcp
            daoOficinaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaMonitoreoBcp)
            Dim dsOficinaArea As DsOficinaMonitoreoBcp
            dsOficinaArea = daoOficinaMonitoreoBcp.ConsultarAreasOficinasSeleccionadasParaMonitoreo(idMonitoreoBcp)
            'verificamos que esa oficina esta ya respondida
            Dim cantTotal As Integer = dsOficinaArea.TblOficinaMonitoreoBcp.Count
            ' The early return on an empty result also keeps the first-row access further down
            ' from running on an empty table.
            If cantTotal = 0 Then
                Return dsOficinaArea
            End If
            Dim daoGuiaCumplimientoRequerimiento As IDaoGuiaCumplimientoRequerimiento
            daoGuiaCumplimientoRequerimiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoRequerimiento)
            Dim cantPorPaginaImprimir As Integer = 0
            Dim cantPorPaginaRespondidos As Integer
            For Each oficina As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In dsOficinaArea.TblOficinaMonitoreoBcp
                If oficina.seleccionImprimir = True Then cantPorPaginaImprimir += 1
                Dim dsGuia As DsGuiaCumplimientoRequerimiento
                dsGuia = daoGuiaCumplimientoRequerimiento.ConsultarGuiaBcpPorIdOficina(oficina.idOficina, idMonitoreoBcp)
                ' The answered count starts again for each office. The print count is not reset,
                ' because it is totalled over all offices.
                cantPorPaginaRespondidos = 0
                For Each guia As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow In dsGuia.TblGuiaCumplimientoRequerimiento
                    If guia.idRespuestaEmpresa <> 0 Then
                        cantPorPaginaRespondidos += 1
                    End If
                Next
                ' For example, a guide with 4 rows of which 3 are answered compares 3 with 4 and
                ' is not marked. An office with no guide rows compares 0 with 0 and is marked
                ' answered. This line only ever sets the flag to True.
                If cantPorPaginaRespondidos = dsGuia.TblGuiaCumplimientoRequerimiento.Count Then
                    oficina.respondida = True
                End If

            Next
            ' For example, with 3 offices of which 2 are marked for printing, 2 is not equal to 3,
            ' so seleccionTodo is False. It is stored only on the first row, as a flag for the
            ' whole set.
            If (cantPorPaginaImprimir = cantTotal) Then
                dsOficinaArea.TblOficinaMonitoreoBcp(0).seleccionTodo = True
            Else
                dsOficinaArea.TblOficinaMonitoreoBcp(0).seleccionTodo = False
            End If
            Return dsOficinaArea
        End Function

        Public Sub ActualizarSeleccionImprimirOficinaAreaPorMonitoreo(ByVal areasOficinas As DsOficinaMonitoreoBcp)
            Dim daoOficinaMonitoreoBcp As IDaoOficinaMonitoreoBcp
            daoOficinaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaMonitoreoBcp)
            ' Each row is updated on its own, with no transaction. Only idOficina and
            ' seleccionImprimir are passed, so the row's monitoring id does not limit the update.
            For Each areaOficina As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In areasOficinas.TblOficinaMonitoreoBcp.Rows
                daoOficinaMonitoreoBcp.ActualizarSeleccionImprimirOficinaAreaPorMonitoreo(areaOficina.idOficina, areaOficina.seleccionImprimir)
            Next
        End Sub

        ''' <summary>
        ''' Hands the query to the guide data layer and returns its result unchanged, with no
        ''' transaction.
        ''' </summary>
        Public Function GenerarGuiasCumplimientoRequerimientosSinResponder(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento
            Dim daoGuiaCumplimientoRequerimiento As IDaoGuiaCumplimientoRequerimiento
            daoGuiaCumplimientoRequerimiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoRequerimiento)
            Dim dsGuiaCumplimiento As DsGuiaCumplimientoRequerimiento
            dsGuiaCumplimiento = daoGuiaCumplimientoRequerimiento.GenerarGuiasCumplimientoRequerimientosSinResponder(idEmpresa, idMonitoreoBcp)
            Return dsGuiaCumplimiento
        End Function

        Public Function ConsultarEmpresaPorIdMonitoreo(ByVal idMonitoreoBcp As Integer) As DsMonitoreoBcp
            Dim daoMonitoreo As IDaoMonitoreoBcp
            daoMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoBcp)
            Return daoMonitoreo.ConsultarEmpresaPorIdMonitoreo(idMonitoreoBcp)
        End Function

        ''' <summary>
        ''' Delegates to the monitoring data layer with no transaction, in the same way as
        ''' CargarMonitoreoActualDeBcp.
        ''' </summary>
        Public Function CargarMonitoreoAnteriorDeBcp(ByVal idEmpresa As Integer) As DsMonitoreoBcp
            Dim daoMonitoreo As IDaoMonitoreoBcp
            daoMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoBcp)
            Return daoMonitoreo.CargarMonitoreoAnteriorDeBcp(idEmpresa)
        End Function


    End Class
End Namespace
