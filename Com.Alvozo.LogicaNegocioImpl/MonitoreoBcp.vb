''' <summary>
''' Implements the IMonitoreoBcp business interface as a thin facade: each member fetches a manager
''' singleton through getInstance, passes its arguments on unchanged and, for functions, returns the
''' manager's result as is. The managers live in GestorBCP, plus GestorOficinaMonitoreo, and each
''' covers one subject: monitoring cycles, compliance guides, non-compliance reasons, area types,
''' areas, offices, key activities, categories, improvement plans and actions, reminders, state
''' reasons or the risk model. The class has no fields, so any state shared between calls is held by
''' those managers and not here. No argument is checked, no order between Calcular, Guardar and
''' Consultar calls is enforced, and no exception is caught, so a manager's failure reaches the
''' caller directly.
''' </summary>
Public Class MonitoreoBcp
    Implements LogicaNegocio.BCP.IMonitoreoBcp

    ''' <summary>
    ''' Reads the current monitoring cycle for one company from the monitoring manager and returns
    ''' that manager's dataset unchanged, so an unknown idEmpresa yields whatever the manager
    ''' produces for it.
    ''' </summary>
    Public Function CargarMonitoreoActualDeBcp(idEmpresa As Integer) As LogicaNegocio.DsMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.CargarMonitoreoActualDeBcp
        ' The singleton is looked up on every call instead of being kept in a field. Every method
        ' below repeats this pattern, which is why the facade holds no state and needs no
        ' construction logic.
        Dim gestor As GestorBCP.GestorMonitoreoBcp = GestorBCP.GestorMonitoreoBcp.getInstance()
        Return gestor.CargarMonitoreoActualDeBcp(idEmpresa)
    End Function

    ''' <summary>
    ''' Both arguments are Integer and are forwarded in the order idMonitoreo, then estado. Swapping
    ''' them at a call site still compiles, so callers must keep this order.
    ''' </summary>
    Public Sub ActualizarEstadoMonitoreoBcpPorIdMonitoreo(idMonitoreo As Integer, estado As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoMonitoreoBcpPorIdMonitoreo
        Dim gestor As GestorBCP.GestorMonitoreoBcp = GestorBCP.GestorMonitoreoBcp.getInstance()
        gestor.ActualizarEstadoMonitoreoBcpPorIdMonitoreo(idMonitoreo, estado)
    End Sub

    ''' <summary>
    ''' Passes the caller's current-cycle dataset object to the monitoring manager's
    ''' AbrirNuevoMonitoreoDeCumplimiento and hands back whatever that call returns.
    ''' </summary>
    Public Function AbrirNuevoMonitoreoDeCumplimiento(monitoreoActual As LogicaNegocio.DsMonitoreoBcp) Implements LogicaNegocio.BCP.IMonitoreoBcp.AbrirNuevoMonitoreoDeCumplimiento
        Dim gestor As GestorBCP.GestorMonitoreoBcp = GestorBCP.GestorMonitoreoBcp.getInstance()
        Return gestor.AbrirNuevoMonitoreoDeCumplimiento(monitoreoActual)
    End Function

    ''' <summary>
    ''' Forwards an office/area dataset to the monitoring manager. Nothing comes back, so a caller
    ''' learns of a failure only through an exception raised by the manager.
    ''' </summary>
    Public Sub GuardarOficinaDeMonitoreo(areaOficina As LogicaNegocio.DsOficinaMonitoreoBcp) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarOficinaDeMonitoreo
        Dim gestor As GestorBCP.GestorMonitoreoBcp = GestorBCP.GestorMonitoreoBcp.getInstance()
        gestor.GuardarOficinaDeMonitoreo(areaOficina)
    End Sub
    ''' <summary>
    ''' Returns the areas and offices recorded for one monitoring id. The result is the same dataset
    ''' type that GuardarOficinaDeMonitoreo and ActualizarSeleccionImprimirOficinaAreaPorMonitoreo
    ''' accept.
    ''' </summary>
    Public Function ConsultarAreasOficinasSeleccionadasParaMonitoreo(idMonitoreoBcp As Integer) As LogicaNegocio.DsOficinaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarAreasOficinasSeleccionadasParaMonitoreo
        Dim gestor As GestorBCP.GestorMonitoreoBcp = GestorBCP.GestorMonitoreoBcp.getInstance()
        Return gestor.ConsultarAreasOficinasSeleccionadasParaMonitoreo(idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Takes the same dataset type that ConsultarAreasOficinasSeleccionadasParaMonitoreo returns
    ''' and sends the whole object to the monitoring manager's print-selection update.
    ''' </summary>
    Public Sub ActualizarSeleccionImprimirOficinaAreaPorMonitoreo(areasOficinas As LogicaNegocio.DsOficinaMonitoreoBcp) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarSeleccionImprimirOficinaAreaPorMonitoreo
        Dim gestor As GestorBCP.GestorMonitoreoBcp = GestorBCP.GestorMonitoreoBcp.getInstance()
        gestor.ActualizarSeleccionImprimirOficinaAreaPorMonitoreo(areasOficinas)
    End Sub

    ''' <summary>
    ''' Guide generation for unanswered requirements goes to the monitoring manager. The guide
    ''' queries and writes that follow go to GestorGuiaCumplimiento instead.
    ''' </summary>
    Public Function GenerarGuiasCumplimientoRequerimientosSinResponder(idEmpresa As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsGuiaCumplimientoRequerimiento Implements LogicaNegocio.BCP.IMonitoreoBcp.GenerarGuiasCumplimientoRequerimientosSinResponder
        Dim gestor As GestorBCP.GestorMonitoreoBcp = GestorBCP.GestorMonitoreoBcp.getInstance()
        Return gestor.GenerarGuiasCumplimientoRequerimientosSinResponder(idEmpresa, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' The office id comes first and the monitoring id second. For example, (15, 4) asks the guide
    ''' manager for office 15 within cycle 4.
    ''' </summary>
    Public Function ConsultarActividadesClaveParaGuiaPorIdOficina(idOficina As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsGuiaCumplimientoRequerimiento Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarActividadesClaveParaGuiaPorIdOficina
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        Return gestor.ConsultarActividadesClaveParaGuiaPorIdOficina(idOficina, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Three positional integers reach the guide manager in this order: office, critical activity,
    ''' monitoring. A call with (15, 8, 4) filters office 15, activity 8 and cycle 4.
    ''' </summary>
    Public Function ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo(idOficina As Integer, idActividadCritica As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsGuiaCumplimientoRequerimiento Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        Return gestor.ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo(idOficina, idActividadCritica, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Forwards one answer id and its free-text comment for a single guide requirement.
    ''' GuardarRespuestaDePreguntaGuiaBcp below calls this same manager method, so both interface
    ''' members share one behavior.
    ''' </summary>
    Public Sub GuardarRtaDePreguntaGuiaParaBcp(idGuiaCumplimientoRequerimiento As Integer, idRespuestaEmpresa As Integer, comentario As String) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarRtaDePreguntaGuiaParaBcp
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        gestor.GuardarRtaDePreguntaGuiaParaBcp(idGuiaCumplimientoRequerimiento, idRespuestaEmpresa, comentario)
    End Sub

    ''' <summary>
    ''' Routes to the non-compliance reason manager, whose method name differs from this one
    ''' (EliminarRelacionReqConMotivoIncumplimientoBcp). The guide requirement id and monitoring id
    ''' pass through unchanged.
    ''' </summary>
    Public Sub EliminarRelacionConMotivoIncumplimientoBcp(idGuiaCumplimientoRequerimiento As Integer, idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.EliminarRelacionConMotivoIncumplimientoBcp
        Dim gestor As GestorBCP.GestorMotivoIncumplimientoBcp = GestorBCP.GestorMotivoIncumplimientoBcp.getInstance()
        gestor.EliminarRelacionReqConMotivoIncumplimientoBcp(idGuiaCumplimientoRequerimiento, idMonitoreoBcp)
    End Sub

    ''' <summary>
    ''' Hands a whole guide dataset to the guide manager's evaluation save. In this class it is the
    ''' only guide write that takes a dataset; the answer saves take scalar ids.
    ''' </summary>
    Public Sub GuardarEvaluacionMonitoreoCumplimientoPorRequerimiento(dsGuiaCumplimiento As LogicaNegocio.DsGuiaCumplimientoRequerimiento) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarEvaluacionMonitoreoCumplimientoPorRequerimiento
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        gestor.GuardarEvaluacionMonitoreoCumplimientoPorRequerimiento(dsGuiaCumplimiento)
    End Sub
    ''' <summary>
    ''' The parameter order here is activity, monitoring, office, which differs from
    ''' ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo (office, activity, monitoring). Values
    ''' are forwarded exactly as received.
    ''' </summary>
    Public Sub ActualizarProteccionExistentePorActividad(idActividadCritica As Integer, idMonitoreoBcp As Integer, idOficina As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarProteccionExistentePorActividad
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        gestor.ActualizarProteccionExistentePorActividad(idActividadCritica, idMonitoreoBcp, idOficina)
    End Sub
    ''' <summary>
    ''' Loads a single guide row by its id. The result uses the same dataset type that the full
    ''' guide listings use.
    ''' </summary>
    Public Function ConsultarFilaGuiaCumplimientoReqPoridGuia(idGuia As Integer) As LogicaNegocio.DsGuiaCumplimientoRequerimiento Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarFilaGuiaCumplimientoReqPoridGuia
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        Return gestor.ConsultarFilaGuiaCumplimientoReqPoridGuia(idGuia)
    End Function

    ''' <summary>
    ''' Returns the non-compliance reasons tied to one guide within one cycle from the reason
    ''' manager. The guide id goes first, matching the manager's argument order.
    ''' </summary>
    Public Function ConsultarMotIncumplimientoBcpPorGuiaAndMonitoreo(idGuia As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsMotivoIncumplimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarMotIncumplimientoBcpPorGuiaAndMonitoreo
        Dim gestor As GestorBCP.GestorMotivoIncumplimientoBcp = GestorBCP.GestorMotivoIncumplimientoBcp.getInstance()
        Return gestor.ConsultarMotIncumplimientoBcpPorGuiaAndMonitoreo(idGuia, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Removes a reason by its own id. This differs from
    ''' EliminarRelacionConMotivoIncumplimientoBcp, which addresses a link by guide and monitoring
    ''' ids.
    ''' </summary>
    Public Sub EliminarMotivoIncumplimiento(idMotivoIncBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.EliminarMotivoIncumplimiento
        Dim gestor As GestorBCP.GestorMotivoIncumplimientoBcp = GestorBCP.GestorMotivoIncumplimientoBcp.getInstance()
        gestor.EliminarMotivoIncumplimiento(idMotivoIncBcp)
    End Sub

    ''' <summary>
    ''' Forwards a reason dataset to the reason manager's office-link save. No id or count comes
    ''' back to the caller.
    ''' </summary>
    Public Sub GuardarRelOficinaMotivoIncumplimientoBcp(dsMotivo As LogicaNegocio.DsMotivoIncumplimientoBcp) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarRelOficinaMotivoIncumplimientoBcp
        Dim gestor As GestorBCP.GestorMotivoIncumplimientoBcp = GestorBCP.GestorMotivoIncumplimientoBcp.getInstance()
        gestor.GuardarRelOficinaMotivoIncumplimientoBcp(dsMotivo)
    End Sub

    ''' <summary>
    ''' Second interface entry for storing a guide answer. It calls the same
    ''' GuardarRtaDePreguntaGuiaParaBcp as the member above; only the parameter names differ.
    ''' </summary>
    Public Sub GuardarRespuestaDePreguntaGuiaBcp(idGuia As Integer, idRespuestaEmpresa As Integer, Comentario As String) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarRespuestaDePreguntaGuiaBcp
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        gestor.GuardarRtaDePreguntaGuiaParaBcp(idGuia, idRespuestaEmpresa, Comentario)
    End Sub

    ''' <summary>
    ''' The interface member is named Cargar while the manager method is ConsultarMotivoIncBcpPorId.
    ''' The id is forwarded unchanged and the reason dataset is returned as is.
    ''' </summary>
    Public Function CargarMotivoIncBcpPorId(idMotivoIncBcp As Integer) As LogicaNegocio.DsMotivoIncumplimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.CargarMotivoIncBcpPorId
        Dim gestor As GestorBCP.GestorMotivoIncumplimientoBcp = GestorBCP.GestorMotivoIncumplimientoBcp.getInstance()
        Return gestor.ConsultarMotivoIncBcpPorId(idMotivoIncBcp)
    End Function

    ''' <summary>
    ''' Together with CargarMotivoIncBcpPorId and EliminarMotivoIncumplimiento, this gives load,
    ''' save and delete for a single reason, all on the same reason manager singleton.
    ''' </summary>
    Public Sub GuardarMotivoIncBcp(motivo As LogicaNegocio.DsMotivoIncumplimientoBcp) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarMotivoIncBcp
        Dim gestor As GestorBCP.GestorMotivoIncumplimientoBcp = GestorBCP.GestorMotivoIncumplimientoBcp.getInstance()
        gestor.GuardarMotivoIncBcp(motivo)
    End Sub
    ''' <summary>
    ''' Returns company data found from a monitoring id, packed in the monitoring dataset type. A
    ''' caller holding only idMonitoreoBcp can use it to reach the company.
    ''' </summary>
    Public Function ConsultarEmpresaPorIdMonitoreo(idMonitoreoBcp As Integer) As LogicaNegocio.DsMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarEmpresaPorIdMonitoreo
        Dim gestor As GestorBCP.GestorMonitoreoBcp = GestorBCP.GestorMonitoreoBcp.getInstance()
        Return gestor.ConsultarEmpresaPorIdMonitoreo(idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Per-office protection update on the guide manager. It needs only the monitoring id, whereas
    ''' the per-activity variant above also takes activity and office ids.
    ''' </summary>
    Public Sub ActualizarProteccionExistentePorOficina(idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarProteccionExistentePorOficina
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        gestor.ActualizarProteccionExistentePorOficina(idMonitoreoBcp)
    End Sub

    ''' <summary>
    ''' Per-area counterpart of the previous call, on the same guide manager and with the same
    ''' single monitoring-id argument.
    ''' </summary>
    Public Sub ActualizarProteccionExistentePorArea(idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarProteccionExistentePorArea
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        gestor.ActualizarProteccionExistentePorArea(idMonitoreoBcp)
    End Sub

    ''' <summary>
    ''' Keyed by company rather than by cycle. The guide manager receives idEmpresa alone, with no
    ''' monitoring id.
    ''' </summary>
    Public Sub ActualizarEstadoSeleccionOficinasParaMonitoreo(idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoSeleccionOficinasParaMonitoreo
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        gestor.ActualizarEstadoSeleccionOficinasParaMonitoreo(idEmpresa)
    End Sub
    ''' <summary>
    ''' Also keyed by company. The state value is a raw Integer with no range check here, so any
    ''' value the caller supplies reaches the manager.
    ''' </summary>
    Public Sub ActualizarEstadoResponderGuiaMonitoreo(idEmpresa As Integer, estado As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoResponderGuiaMonitoreo
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        gestor.ActualizarEstadoResponderGuiaMonitoreo(idEmpresa, estado)
    End Sub

    ''' <summary>
    ''' Forwards company and cycle ids to the guide manager's report of completed guides. The report
    ''' comes back in the guide dataset type.
    ''' </summary>
    Public Function GenerarReporteGuiasBcpDiligenciadas(idEmpresa As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsGuiaCumplimientoRequerimiento Implements LogicaNegocio.BCP.IMonitoreoBcp.GenerarReporteGuiasBcpDiligenciadas
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        Return gestor.GenerarReporteGuiasBcpDiligenciadas(idEmpresa, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' The interface name and the manager name (ActualizarEstadoImprimierGuiaCumpDiligenciada)
    ''' differ, so search for both when tracing this call. Only the company id is passed.
    ''' </summary>
    Public Sub ActualizarEstadoGuiaBcpDiligeniada(idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoGuiaBcpDiligeniada
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        gestor.ActualizarEstadoImprimierGuiaCumpDiligenciada(idEmpresa)
    End Sub

    ''' <summary>
    ''' Calls the reason manager's ConsultarMotivosIncumplimientoBcpPorMonitoreo. The interface name
    ''' is longer, but the data path is the same single monitoring id.
    ''' </summary>
    Public Function ConsultarMotivosIncumplimientoReqBcpPorIdMonitoreo(idMonitoreoBcp As Integer) As LogicaNegocio.DsMotivoIncumplimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarMotivosIncumplimientoReqBcpPorIdMonitoreo
        Dim gestor As GestorBCP.GestorMotivoIncumplimientoBcp = GestorBCP.GestorMotivoIncumplimientoBcp.getInstance()
        Return gestor.ConsultarMotivosIncumplimientoBcpPorMonitoreo(idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Returns a plain Integer count straight from the reason manager. The office id comes first
    ''' and the reason id second; for example, (15, 2) asks how often reason 2 appears at office 15.
    ''' </summary>
    Public Function ConsultarNumVecesDeMotivoIncumplimientoPorOficina(idOficina As Integer, idMotivoIncumplimientoBcp As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarNumVecesDeMotivoIncumplimientoPorOficina
        Dim gestor As GestorBCP.GestorMotivoIncumplimientoBcp = GestorBCP.GestorMotivoIncumplimientoBcp.getInstance()
        Return gestor.ConsultarNumVecesDeMotivoIncumplimientoPorOficina(idOficina, idMotivoIncumplimientoBcp)
    End Function

    ''' <summary>
    ''' Forwards the company id to the guide manager's
    ''' ActualizarEstadoMotivosIncumplimientoRequerimientos, a method with a different name from
    ''' this interface member.
    ''' </summary>
    Public Sub ActualizarEstadoDeAnalisisIncumplimientosBcp(idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoDeAnalisisIncumplimientosBcp
        Dim gestor As GestorBCP.GestorGuiaCumplimiento = GestorBCP.GestorGuiaCumplimiento.getInstance()
        gestor.ActualizarEstadoMotivosIncumplimientoRequerimientos(idEmpresa)
    End Sub

    ''' <summary>
    ''' Triggers the historic PEyRR averaging by area type on GestorTipoAreaMonitoreo. Nothing is
    ''' returned, so any computed values remain with that manager.
    ''' </summary>
    Public Sub CalcularPromedioPEyRRParaHistoricoPorTipoArea(idEmpresa As Integer, idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.CalcularPromedioPEyRRParaHistoricoPorTipoArea
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        gestor.CalcularPromedioPEyRRParaHistoricoPorTipoArea(idEmpresa, idMonitoreoBcp)
    End Sub

    ''' <summary>
    ''' Reads protection per area type for one company and cycle. The method name matches the
    ''' manager's exactly, including "Extente".
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual(idEmpresa As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsTipoAreaMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Key-activity version of the historic averaging, on GestorActividadMonitoreo. The area-type,
    ''' activity and category versions each go to a different manager.
    ''' </summary>
    Public Sub CalcularPromedioPEyRRParaHistoricoPorActividadClave(idEmpresa As Integer, idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.CalcularPromedioPEyRRParaHistoricoPorActividadClave
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        gestor.CalcularPromedioPEyRRParaHistoricoPorActividadClave(idEmpresa, idMonitoreoBcp)
    End Sub

    ''' <summary>
    ''' Category version of the historic averaging.
    ''' CalcularPromedioPEyRRParaHistoricoPorCategoriaConCambioModelo further down is a separate
    ''' entry on the same category manager.
    ''' </summary>
    Public Sub CalcularPromedioPEyRRParaHistoricoPorCategoria(idEmpresa As Integer, idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.CalcularPromedioPEyRRParaHistoricoPorCategoria
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        gestor.CalcularPromedioPEyRRParaHistoricoPorCategoria(idEmpresa, idMonitoreoBcp)
    End Sub
    ''' <summary>
    ''' Drills down from one area type to its activities within a cycle. The first argument is an
    ''' area-type id, not the company id used by the top-level area-type query.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual(idTipoArea As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsTipoAreaMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual(idTipoArea, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Requirements for one activity inside one area type. Arguments go in the order activity, area
    ''' type, monitoring.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosActividadAndTipoAreaEnMonitoreoActual(idActividadCritica As Integer, idTipoArea As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsRequerimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRequerimientosAsociadosActividadAndTipoAreaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ConsultarRequerimientosAsociadosActividadAndTipoAreaEnMonitoreoActual(idActividadCritica, idTipoArea, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Categories under one area type. The call is served by the area-type manager, not by
    ''' GestorCategoriaMonitoreo.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual(idTipoArea As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsTipoAreaMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual(idTipoArea, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Requirements for one category inside one area type, in the order category, area type,
    ''' monitoring; for example, (6, 2, 4).
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosACategoriaAndTipoAreaEnMonitoreoActual(idCategoriaBcp As Integer, idTipoArea As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsRequerimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRequerimientosAsociadosACategoriaAndTipoAreaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ConsultarRequerimientosAsociadosACategoriaAndTipoAreaEnMonitoreoActual(idCategoriaBcp, idTipoArea, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Updates the PE view step by area type for a company. Only idEmpresa is passed; no cycle id
    ''' is given.
    ''' </summary>
    Public Sub ActualizarEstadoPasoVerPEPorTipoArea(idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoPasoVerPEPorTipoArea
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        gestor.ActualizarEstadoPasoVerPEPorTipoArea(idEmpresa)
    End Sub

    ''' <summary>
    ''' Top-level area view for a company and cycle, served by GestorAreaMonitoreoBcp.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeAreasEnMonitoreoActual(idEmpresa As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsAreaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExtenteDeAreasEnMonitoreoActual
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarProteccionExtenteDeAreasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Area counterpart of ActualizarEstadoPasoVerPEPorTipoArea. It is keyed by company and goes to
    ''' the area manager.
    ''' </summary>
    Public Sub ActualizarEstadoPasoVerPEPorArea(idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoPasoVerPEPorArea
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        gestor.ActualizarEstadoPasoVerPEPorArea(idEmpresa)
    End Sub

    ''' <summary>
    ''' Activities within one area. The area id comes first and the monitoring id second.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual(idArea As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsAreaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual(idArea, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Categories within one area. The result is the area dataset type, not the category dataset
    ''' type.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeCategoriasPorAreaEnMonitoreoActual(idArea As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsAreaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExtenteDeCategoriasPorAreaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarProteccionExtenteDeCategoriasPorAreaEnMonitoreoActual(idArea, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Forwards to the area manager's
    ''' ConsultarRequerimientosAsociadosActividadAndTipoAreaEnMonitoreoActual, with idArea in the
    ''' second position. The call goes to GestorAreaMonitoreoBcp, not to the area-type manager.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosActividadAndAreaEnMonitoreoActual(idActividadCritica As Integer, idArea As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsRequerimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRequerimientosAsociadosActividadAndAreaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarRequerimientosAsociadosActividadAndTipoAreaEnMonitoreoActual(idActividadCritica, idArea, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Requirements for one category within one area, in the order category, area, monitoring. The
    ''' interface and manager method names match.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosACategoriaAndAreaEnMonitoreoActual(idCategoriaBcp As Integer, idArea As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsRequerimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRequerimientosAsociadosACategoriaAndAreaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarRequerimientosAsociadosACategoriaAndAreaEnMonitoreoActual(idCategoriaBcp, idArea, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Offices under an area for one cycle. GestorOficinaMonitoreo is named without the GestorBCP
    ''' qualifier used elsewhere, so it resolves through whatever namespaces are in scope for this
    ''' file.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeOficinasEnMonitoreoActual(idArea As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsOficinaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExtenteDeOficinasEnMonitoreoActual
        Dim gestor As GestorOficinaMonitoreo = GestorOficinaMonitoreo.getInstance()
        Return gestor.ConsultarProteccionExtenteDeOficinasEnMonitoreoActual(idArea, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Activities within one office, served by the office manager. The office id comes first.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual(idOficina As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsOficinaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual
        Dim gestor As GestorOficinaMonitoreo = GestorOficinaMonitoreo.getInstance()
        Return gestor.ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual(idOficina, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Requirements for one activity at one office, in the order activity, office, monitoring.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosActividadAndOficinaEnMonitoreoActual(idActividadCritica As Integer, idOficina As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsRequerimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRequerimientosAsociadosActividadAndOficinaEnMonitoreoActual
        Dim gestor As GestorOficinaMonitoreo = GestorOficinaMonitoreo.getInstance()
        Return gestor.ConsultarRequerimientosAsociadosActividadAndOficinaEnMonitoreoActual(idActividadCritica, idOficina, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Categories within one office. The result is the office dataset type.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual(idOficina As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsOficinaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual
        Dim gestor As GestorOficinaMonitoreo = GestorOficinaMonitoreo.getInstance()
        Return gestor.ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual(idOficina, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Requirements for one category at one office, in the order category, office, monitoring.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosCategoriaAndOficinaEnMonitoreoActual(idCategoriaBcp As Integer, idOficina As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsRequerimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRequerimientosAsociadosCategoriaAndOficinaEnMonitoreoActual
        Dim gestor As GestorOficinaMonitoreo = GestorOficinaMonitoreo.getInstance()
        Return gestor.ConsultarRequerimientosAsociadosCategoriaAndOficinaEnMonitoreoActual(idCategoriaBcp, idOficina, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Top-level category view for a company and cycle. Its DsCategoriaMonitoreoBcp result type is
    ''' also returned by the category drill-downs below.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeCategoriasEnMonitoreoActual(idEmpresa As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExtenteDeCategoriasEnMonitoreoActual
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ConsultarProteccionExtenteDeCategoriasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Updates the PE view step by category, keyed only by company, on the category manager.
    ''' </summary>
    Public Sub ActualizarEstadoPasoVerPEPorCategoria(idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoPasoVerPEPorCategoria
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        gestor.ActualizarEstadoPasoVerPEPorCategoria(idEmpresa)
    End Sub

    ''' <summary>
    ''' Activities under one category. The category id replaces the company id of the top-level
    ''' view.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeActividadesPorCategoriaEnMonitoreoActual(idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExtenteDeActividadesPorCategoriaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ConsultarProteccionExtenteDeActividadesPorCategoriaEnMonitoreoActual(idCategoriaBcp, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Areas under one category, again with the category id first.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeAreasPorCategoriaEnMonitoreoActual(idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExtenteDeAreasPorCategoriaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ConsultarProteccionExtenteDeAreasPorCategoriaEnMonitoreoActual(idCategoriaBcp, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Requirements for one activity within one category, in the order activity, category,
    ''' monitoring.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosActividadAndCategoriaEnMonitoreoActual(idActividadCritica As Integer, idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsRequerimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRequerimientosAsociadosActividadAndCategoriaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ConsultarRequerimientosAsociadosActividadAndCategoriaEnMonitoreoActual(idActividadCritica, idCategoriaBcp, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Requirements for one area within one category, in the order area, category, monitoring; for
    ''' example, (3, 6, 4).
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosAreaAndCategoriaEnMonitoreoActual(idArea As Integer, idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsRequerimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRequerimientosAsociadosAreaAndCategoriaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ConsultarRequerimientosAsociadosAreaAndCategoriaEnMonitoreoActual(idArea, idCategoriaBcp, idMonitoreoBcp)
    End Function
#Region "FASE MAPA"

#Region "FASE GESTION"
    ''' <summary>
    ''' Top-level key-activity view for a company and cycle, served by GestorActividadMonitoreo.
    ''' </summary>
    Public Function ConsultarProteccionExistenteDeActividadesClaveEnMonitoreoActual(idEmpresa As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsActividadMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExistenteDeActividadesClaveEnMonitoreoActual
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ConsultarProteccionExistenteDeActividadesClaveEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Updates the PE view step by key activity, keyed only by company.
    ''' </summary>
    Public Sub ActualizarEstadoPasoVerPEPorActividadClave(idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoPasoVerPEPorActividadClave
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        gestor.ActualizarEstadoPasoVerPEPorActividadClave(idEmpresa)
    End Sub
    ''' <summary>
    ''' Areas under one critical activity within a cycle.
    ''' </summary>
    Public Function ConsultarProteccionExistenteDeAreasPorActividadEnMonitoreoActual(idActividadCritica As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsActividadMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExistenteDeAreasPorActividadEnMonitoreoActual
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ConsultarProteccionExistenteDeAreasPorActividadEnMonitoreoActual(idActividadCritica, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' The interface name puts Area first, but the parameters put the activity first. Both are
    ''' forwarded in that order to
    ''' ConsultarRequerimientosAsociadosAreaPorActividadDelMonitoreoActual.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosAreaAndActividadClaveEnMonitoreoActual(idActividadCritica As Integer, idArea As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsRequerimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRequerimientosAsociadosAreaAndActividadClaveEnMonitoreoActual
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ConsultarRequerimientosAsociadosAreaPorActividadDelMonitoreoActual(idActividadCritica, idArea, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Categories under one critical activity within a cycle.
    ''' </summary>
    Public Function ConsultarProteccionExistenteDeCategoriasPorActividadEnMonitoreoActual(idActividadCritica As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsActividadMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarProteccionExistenteDeCategoriasPorActividadEnMonitoreoActual
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ConsultarProteccionExistenteDeCategoriasPorActividadEnMonitoreoActual(idActividadCritica, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Forwards to ConsultarRequerimientosAsociadosACategoriaPorActividadDelMonitoreoActual with
    ''' the activity first and the category second, whatever the interface name suggests.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosCategoriaAndActividadClaveEnMonitoreoActual(idActividadCritica As Integer, idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsRequerimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRequerimientosAsociadosCategoriaAndActividadClaveEnMonitoreoActual
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ConsultarRequerimientosAsociadosACategoriaPorActividadDelMonitoreoActual(idActividadCritica, idCategoriaBcp, idMonitoreoBcp)
    End Function
#End Region

#Region "FASE HISTORICO"

#Region "HISTORICO CALIFICACION RIESGO"
    ''' <summary>
    ''' Lists the area types that have been monitored for a company. No cycle id is passed.
    ''' </summary>
    Public Function ConsultarTipoAreasQueHanSidoMonitoreadas(idEmpresa As Integer) As LogicaNegocio.DsTipoAreaMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarTipoAreasQueHanSidoMonitoreadas
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ConsultarTipoAreasQueHanSidoMonitoreadas(idEmpresa)
    End Function
    ''' <summary>
    ''' Area counterpart of the previous query, keyed only by company, on the area manager.
    ''' </summary>
    Public Function ConsultarAreasQueHanSidoMonitoreadas(idEmpresa As Integer) As LogicaNegocio.DsAreaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarAreasQueHanSidoMonitoreadas
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarAreasQueHanSidoMonitoreadas(idEmpresa)
    End Function
    ''' <summary>
    ''' Activity counterpart, keyed only by company, on the activity manager.
    ''' </summary>
    Public Function ConsultarActividadesQueHanSidoMonitoreadas(idEmpresa As Integer) As LogicaNegocio.DsActividadMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarActividadesQueHanSidoMonitoreadas
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ConsultarActividadesQueHanSidoMonitoreadas(idEmpresa)
    End Function
    ''' <summary>
    ''' The capital A in the interface member name does not matter to the binding, because Visual
    ''' Basic identifiers are case-insensitive. It forwards to
    ''' ConsultarCategoriasQueHanSidoMonitoreadas.
    ''' </summary>
    Public Function ConsultarCAtegoriasQueHanSidoMonitoreadas(idEmpresa As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarCAtegoriasQueHanSidoMonitoreadas
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ConsultarCategoriasQueHanSidoMonitoreadas(idEmpresa)
    End Function
    ''' <summary>
    ''' History for one area type across cycles. Only the area-type id is passed.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosPorTipoArea(idTipoArea As Integer) As LogicaNegocio.DsHistoricoMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarHistoricoMonitoreosPorTipoArea
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ConsultarHistoricoMonitoreosPorTipoArea(idTipoArea)
    End Function

    ''' <summary>
    ''' History for one area, served by the area manager with the area id alone.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosPorArea(idArea As Integer) As LogicaNegocio.DsHistoricoMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarHistoricoMonitoreosPorArea
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarHistoricoMonitoreosPorArea(idArea)
    End Function

    ''' <summary>
    ''' History for one critical activity, served by the activity manager.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosPorActividadClave(idActividadCritica As Integer) As LogicaNegocio.DsHistoricoMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarHistoricoMonitoreosPorActividadClave
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ConsultarHistoricoMonitoreosPorActividadClave(idActividadCritica)
    End Function
    ''' <summary>
    ''' History for one category, served by the category manager with the category id alone.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosPorCategoria(idCategoriaBcp As Integer) As LogicaNegocio.DsHistoricoMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarHistoricoMonitoreosPorCategoria
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ConsultarHistoricoMonitoreosPorCategoria(idCategoriaBcp)
    End Function

    ''' <summary>
    ''' The step update for viewing monitoring history goes to the category manager, even though the
    ''' history views above span area types, areas, activities and categories.
    ''' </summary>
    Public Sub ActualizarEstadoPasoVerHistoricoMonitoreos(idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoPasoVerHistoricoMonitoreos
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        gestor.ActualizarEstadoPasoVerHistoricoMonitoreos(idEmpresa)
    End Sub

    ''' <summary>
    ''' Office history is served by GestorAreaMonitoreoBcp, not by GestorOficinaMonitoreo, which
    ''' handles the other office queries.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosPorOficina(idOficina As Integer) As LogicaNegocio.DsHistoricoMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarHistoricoMonitoreosPorOficina
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarHistoricoMonitoreosPorOficina(idOficina)
    End Function

#End Region

#Region "EXPOSICION A RIESGOS"

#Region "VISTA POR AREA"
    ''' <summary>
    ''' Exposure for one area within one category and cycle, in the order area, category,
    ''' monitoring.
    ''' </summary>
    Public Function ConsultarExpoRiesgoDeAreaPorCategoria(idArea As Integer, idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsAreaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarExpoRiesgoDeAreaPorCategoria
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarExpoRiesgoDeAreaPorCategoria(idArea, idCategoriaBcp, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Area-type counterpart of the previous query, in the order area type, category, monitoring,
    ''' on the area-type manager.
    ''' </summary>
    Public Function ConsultarExpoRiesgoDeTipoAreaPorCategoria(idTipoArea As Integer, idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsTipoAreaMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarExpoRiesgoDeTipoAreaPorCategoria

        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ConsultarExpoRiesgoDeTipoAreaPorCategoria(idTipoArea, idCategoriaBcp, idMonitoreoBcp)
    End Function
#End Region

#Region "VISTA POR TIPO AREA"
    ''' <summary>
    ''' Returns DsTipoArea rather than the DsTipoAreaMonitoreo returned by most area-type queries.
    ''' </summary>
    Public Function ConsultarTiposAreaSeleccionadasEnMonitoreoActual(idEmpresa As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsTipoArea Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarTiposAreaSeleccionadasEnMonitoreoActual
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ConsultarTiposAreaSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
    End Function
#End Region
#Region "VISTA POR AREA"
    ''' <summary>
    ''' Takes only the monitoring id, while the area-type, activity and category selection queries
    ''' also take the company id.
    ''' </summary>
    Public Function ConsultarAreasSeleccionadasEnMonitoreoActual(idMonitoreoBcp As Integer) As LogicaNegocio.DsAreaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarAreasSeleccionadasEnMonitoreoActual
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarAreasSeleccionadasEnMonitoreoActual(idMonitoreoBcp)
    End Function

#End Region

#Region "VISTA POR ACTIVIDAD CLAVE"
    ''' <summary>
    ''' Returns DsActividadCritica, the plain activity dataset, rather than DsActividadMonitoreo.
    ''' </summary>
    Public Function ConsultarActividadesSeleccionadasEnMonitoreoActual(idEmpresa As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsActividadCritica Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarActividadesSeleccionadasEnMonitoreoActual
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ConsultarActividadesSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
    End Function
#End Region

#Region "VISTA POR CATEGORIA"

    ''' <summary>
    ''' Returns DsCategoriaBcp rather than DsCategoriaMonitoreoBcp.
    ''' </summary>
    Public Function ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsCategoriaBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarCategoriasSeleccionadasEnMonitoreoActual
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Updates the exposure view step by area type, keyed only by company.
    ''' </summary>
    Public Sub ActualizarEstadoPasoVerExpoRiesgoPorTipoArea(idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoPasoVerExpoRiesgoPorTipoArea
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        gestor.ActualizarEstadoPasoVerExpoRiesgoPorTipoArea(idEmpresa)
    End Sub
    ''' <summary>
    ''' Area counterpart of the exposure view step, on the area manager.
    ''' </summary>
    Public Sub ActualizarEstadoPasoVerExpoRiesgoPorArea(idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoPasoVerExpoRiesgoPorArea
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        gestor.ActualizarEstadoPasoVerExpoRiesgoPorArea(idEmpresa)
    End Sub
    ''' <summary>
    ''' Forwards area type and cycle ids to the area-type manager's total-exposure save. The caller
    ''' supplies only ids, and nothing comes back.
    ''' </summary>
    Public Sub GuardarValorTotalExpoRiesgoPorTipoArea(idTipoArea As Integer, idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarValorTotalExpoRiesgoPorTipoArea
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        gestor.GuardarValorTotalExpoRiesgoPorTipoArea(idTipoArea, idMonitoreoBcp)
    End Sub

    ''' <summary>
    ''' Category ranking for a company and cycle, served by the category manager.
    ''' </summary>
    Public Function ConsultarRankingExpoRiesgoPorCategoria(idEmpresa As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRankingExpoRiesgoPorCategoria
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ConsultarRankingExpoRiesgoPorCategoria(idEmpresa, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Area-type ranking, which needs only the monitoring id.
    ''' </summary>
    Public Function ConsultarRankingExpoRiesgoPorTipoAreaEnMonitoreoActual(idMonitoreoBcp As Integer) As LogicaNegocio.DsTipoAreaMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRankingExpoRiesgoPorTipoAreaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ConsultarRankingExpoRiesgoPorTipoAreaEnMonitoreoActual(idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Area counterpart of GuardarValorTotalExpoRiesgoPorTipoArea. It takes area and cycle ids and
    ''' returns nothing.
    ''' </summary>
    Public Sub GuardarValorTotalExpoRiesgoPorArea(idArea As Integer, idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarValorTotalExpoRiesgoPorArea
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        gestor.GuardarValorTotalExpoRiesgoPorArea(idArea, idMonitoreoBcp)
    End Sub

    ''' <summary>
    ''' Category ranking for the area view. The parameter is spelled idMonitoreobcp here, which is
    ''' the same identifier in Visual Basic.
    ''' </summary>
    Public Function ConsultarRankingExpoRiesgoPorCategoriaVistaPorArea(idEmpresa As Integer, idMonitoreobcp As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRankingExpoRiesgoPorCategoriaVistaPorArea
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ConsultarRankingExpoRiesgoPorCategoriaVistaPorArea(idEmpresa, idMonitoreobcp)
    End Function
    ''' <summary>
    ''' Area ranking for one cycle, keyed only by the monitoring id.
    ''' </summary>
    Public Function ConsultarRankingExpoRiesgoPorAreaEnMonitoreoActual(idMonitoreoBcp As Integer) As LogicaNegocio.DsAreaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRankingExpoRiesgoPorAreaEnMonitoreoActual
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarRankingExpoRiesgoPorAreaEnMonitoreoActual(idMonitoreoBcp)
    End Function
#End Region
    ''' <summary>
    ''' Exposure for one activity within one category, in the order activity, category, monitoring.
    ''' </summary>
    Public Function ConsultarExpoRiesgoDeActividadPorCategoria(idActividadCritica As Integer, idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsActividadMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarExpoRiesgoDeActividadPorCategoria
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ConsultarExpoRiesgoDeActividadPorCategoria(idActividadCritica, idCategoriaBcp, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Activity counterpart of the total-exposure saves for area types and areas, on the activity
    ''' manager.
    ''' </summary>
    Public Sub GuardarValorTotalExpoRiesgoPorActividad(idActividadCritica As Integer, idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarValorTotalExpoRiesgoPorActividad
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        gestor.GuardarValorTotalExpoRiesgoPorActividad(idActividadCritica, idMonitoreoBcp)
    End Sub

    ''' <summary>
    ''' Category ranking for the activity view, for a company and cycle.
    ''' </summary>
    Public Function ConsultarRankingExpoRiesgoPorCategoriaVistaPorActividad(idEmpresa As Integer, idMonitoreobcp As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRankingExpoRiesgoPorCategoriaVistaPorActividad
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ConsultarRankingExpoRiesgoPorCategoriaVistaPorActividad(idEmpresa, idMonitoreobcp)
    End Function
    ''' <summary>
    ''' Activity ranking for one cycle, keyed only by the monitoring id.
    ''' </summary>
    Public Function ConsultarRankingExpoRiesgoPorActividadEnMonitoreoActual(idMonitoreoBcp As Integer) As LogicaNegocio.DsActividadMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRankingExpoRiesgoPorActividadEnMonitoreoActual
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ConsultarRankingExpoRiesgoPorActividadEnMonitoreoActual(idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Updates the exposure view step by activity, keyed only by company.
    ''' </summary>
    Public Sub ActualizarEstadoPasoVerExpoRiesgoPorActividad(idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoPasoVerExpoRiesgoPorActividad
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        gestor.ActualizarEstadoPasoVerExpoRiesgoPorActividad(idEmpresa)
    End Sub

    ''' <summary>
    ''' Exposure history for one area type. Only the area-type id is passed.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea(idTipoArea As Integer) As LogicaNegocio.DsHistoricoMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea(idTipoArea)
    End Function

    ''' <summary>
    ''' Exposure history for one area, on the area manager.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosExpoRiesgoPorArea(idArea As Integer) As LogicaNegocio.DsHistoricoMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarHistoricoMonitoreosExpoRiesgoPorArea
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarHistoricoMonitoreosExpoRiesgoPorArea(idArea)
    End Function

    ''' <summary>
    ''' Exposure history for one critical activity, on the activity manager.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosExpoRiesgoPorActividadClave(idActividadCritica As Integer) As LogicaNegocio.DsHistoricoMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarHistoricoMonitoreosExpoRiesgoPorActividadClave
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ConsultarHistoricoMonitoreosExpoRiesgoPorActividadClave(idActividadCritica)
    End Function
    ''' <summary>
    ''' Unlike the exposure-history queries for area types, areas and activities, the category
    ''' version also takes idMonitoreoBcp and passes it on second.
    ''' </summary>
    Public Function ConsultarHistoricoMonitoreosExpoRiesgoPorCategoria(idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsHistoricoMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarHistoricoMonitoreosExpoRiesgoPorCategoria
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ConsultarHistoricoMonitoreosExpoRiesgoPorCategoria(idCategoriaBcp, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' The step update for viewing exposure history also goes to the category manager.
    ''' </summary>
    Public Sub ActualizarEstadoPasoVerHistoricoMonitoreosExpoRiesgo(idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoPasoVerHistoricoMonitoreosExpoRiesgo
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        gestor.ActualizarEstadoPasoVerHistoricoMonitoreosExpoRiesgo(idEmpresa)
    End Sub

#End Region

#End Region

#End Region

    ''' <summary>
    ''' Updates the step for improvement actions from the previous monitoring, keyed only by
    ''' company, on GestorPlanMejoramientoRiesgo.
    ''' </summary>
    Public Sub ActualizarEstadoPasoAccionesMejDeMonitoreoAnterior(idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActualizarEstadoPasoAccionesMejDeMonitoreoAnterior
        Dim gestor As GestorBCP.GestorPlanMejoramientoRiesgo = GestorBCP.GestorPlanMejoramientoRiesgo.getInstance()
        gestor.ActualizarEstadoPasoAccionesMejDeMonitoreoAnterior(idEmpresa)
    End Sub

#Region "METODOS DE GESTION"

#Region "PESTAÑA PLAN DE MEJORAMIENTO"

    ''' <summary>
    ''' Lists the selected activities of the current cycle for the improvement-plan tab, via the
    ''' plan manager.
    ''' </summary>
    Public Function ConsultarPEActividadesSeleccionadasEnMonitoreoActual(idEmpresa As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsActividadMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarPEActividadesSeleccionadasEnMonitoreoActual
        Dim gestor As GestorBCP.GestorPlanMejoramientoRiesgo = GestorBCP.GestorPlanMejoramientoRiesgo.getInstance()
        Return gestor.ConsultarPEActividadesSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Returns a plan dataset for one activity and cycle from the plan manager. Callers inspect the
    ''' returned dataset, since no Boolean comes back.
    ''' </summary>
    Public Function ConsultarExistenciaDeActividadEnPlanMejoramientoBcp(idActividadCritica As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsPlanMejoramientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarExistenciaDeActividadEnPlanMejoramientoBcp
        Dim gestor As GestorBCP.GestorPlanMejoramientoRiesgo = GestorBCP.GestorPlanMejoramientoRiesgo.getInstance()
        Return gestor.ConsultarExistenciaDeActividadEnPlanMejoramientoBcp(idActividadCritica, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Adds an activity to the plan, with arguments in the order company, monitoring, activity.
    ''' </summary>
    Public Sub AdicionarActividadEnPlanMejoramientoBcp(idEmpresa As Integer, idMonitoreoBcp As Integer, idActividadCritica As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.AdicionarActividadEnPlanMejoramientoBcp
        Dim gestor As GestorBCP.GestorPlanMejoramientoRiesgo = GestorBCP.GestorPlanMejoramientoRiesgo.getInstance()
        gestor.AdicionarActividadEnPlanMejoramientoBcp(idEmpresa, idMonitoreoBcp, idActividadCritica)
    End Sub


    ''' <summary>
    ''' Removal uses the plan entry id first, then monitoring, then company, which is a different
    ''' order from AdicionarActividadEnPlanMejoramientoBcp. Mixing the two orders still compiles
    ''' because all three are Integer.
    ''' </summary>
    Public Sub EliminarActividadEnPlanMejoramientoBcp(idPlanMejoramientoBcp As Integer, idMonitoreoBcp As Integer, idEmpresa As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.EliminarActividadEnPlanMejoramientoBcp
        Dim gestor As GestorBCP.GestorPlanMejoramientoRiesgo = GestorBCP.GestorPlanMejoramientoRiesgo.getInstance()
        gestor.EliminarActividadEnPlanMejoramientoBcp(idPlanMejoramientoBcp, idMonitoreoBcp, idEmpresa)
    End Sub

    ''' <summary>
    ''' Activities that need an improvement plan for a company and cycle, from the plan manager.
    ''' </summary>
    Public Function ConsultarActividadesQueRequierenPlanMejoramiento(idEmpresa As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsActividadMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarActividadesQueRequierenPlanMejoramiento
        Dim gestor As GestorBCP.GestorPlanMejoramientoRiesgo = GestorBCP.GestorPlanMejoramientoRiesgo.getInstance()
        Return gestor.ConsultarActividadesQueRequierenPlanMejoramiento(idEmpresa, idMonitoreoBcp)
    End Function
#Region "ACCIONES DE MEJORAMIENTO"
    ''' <summary>
    ''' Actions linked to one plan entry, identified by idPlanMejoramientoBcp rather than by an
    ''' activity id.
    ''' </summary>
    Public Function ConsultarAccionesDeMejoramientoAsociadasActividad(idPlanMejoramientoBcp As Integer) As LogicaNegocio.DsAccionMejoramientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarAccionesDeMejoramientoAsociadasActividad
        Dim gestor As GestorBCP.GestorAccionMejoramientoBcp = GestorBCP.GestorAccionMejoramientoBcp.getInstance()
        Return gestor.ConsultarAccionesDeMejoramientoAsociadasActividad(idPlanMejoramientoBcp)
    End Function
    ''' <summary>
    ''' Loads a single improvement action by its id from GestorAccionMejoramientoBcp.
    ''' </summary>
    Public Function ConsultaAccionMejoramientoBcpPorId(idAccionMejoramientoBcp As Integer) As LogicaNegocio.DsAccionMejoramientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultaAccionMejoramientoBcpPorId
        Dim gestor As GestorBCP.GestorAccionMejoramientoBcp = GestorBCP.GestorAccionMejoramientoBcp.getInstance()
        Return gestor.ConsultaAccionMejoramientoBcpPorId(idAccionMejoramientoBcp)
    End Function

    ''' <summary>
    ''' Passes an action dataset to the action manager and returns that call's result to the caller
    ''' unchanged.
    ''' </summary>
    Public Function GuardarAccionMejoramientoBcp(accionMejoramiento As LogicaNegocio.DsAccionMejoramientoBcp) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarAccionMejoramientoBcp
        Dim gestor As GestorBCP.GestorAccionMejoramientoBcp = GestorBCP.GestorAccionMejoramientoBcp.getInstance()
        Return gestor.GuardarAccionMejoramientoBcp(accionMejoramiento)
    End Function


    ''' <summary>
    ''' The action manager, not the reason manager, serves the reasons for a plan entry within one
    ''' cycle.
    ''' </summary>
    Public Function ConsultarMotivosIncumplimientoPorActividadEnMonitoreoActual(idPlanMejoramientoBcp As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsMotivoIncumplimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarMotivosIncumplimientoPorActividadEnMonitoreoActual
        Dim gestor As GestorBCP.GestorAccionMejoramientoBcp = GestorBCP.GestorAccionMejoramientoBcp.getInstance()
        Return gestor.ConsultarMotivosIncumplimientoPorActividadEnMonitoreoActual(idPlanMejoramientoBcp, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Activity details for one plan entry are served by GestorActividadCritica, the only use of
    ''' that manager in this class.
    ''' </summary>
    Public Function ConsultarDatosActividadPorIdPlanMejoramientoBcp(idPlanMejoramientoBcp As Integer) As LogicaNegocio.DsActividadCritica Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarDatosActividadPorIdPlanMejoramientoBcp
        Dim gestor As GestorBCP.GestorActividadCritica = GestorBCP.GestorActividadCritica.getInstance()
        Return gestor.ConsultarDatosActividadPorIdPlanMejoramientoBcp(idPlanMejoramientoBcp)
    End Function

    ''' <summary>
    ''' All improvement actions of a company within one cycle.
    ''' </summary>
    Public Function ConsultarAccionesDeMejoramientoPorEmpresa(idEmpresa As Integer, idMonitoreoBcp As Integer) As LogicaNegocio.DsAccionMejoramientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarAccionesDeMejoramientoPorEmpresa
        Dim gestor As GestorBCP.GestorAccionMejoramientoBcp = GestorBCP.GestorAccionMejoramientoBcp.getInstance()
        Return gestor.ConsultarAccionesDeMejoramientoPorEmpresa(idEmpresa, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Updates the plan-definition step state with both company and cycle ids. The method name
    ''' keeps the manager's spelling.
    ''' </summary>
    Public Sub ActulizarEstadoPasoDefinicionPlanMejoramiento(idEmpresa As Integer, idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.ActulizarEstadoPasoDefinicionPlanMejoramiento
        Dim gestor As GestorBCP.GestorPlanMejoramientoRiesgo = GestorBCP.GestorPlanMejoramientoRiesgo.getInstance()
        gestor.ActulizarEstadoPasoDefinicionPlanMejoramiento(idEmpresa, idMonitoreoBcp)
    End Sub


#End Region

#Region "PLANEACION SEGUIMIENTO"
    ''' <summary>
    ''' The Boolean is passed through untouched to ConsultarActividadesParaPlanearSeguimiento. Any
    ''' state change tied to it happens inside the plan manager.
    ''' </summary>
    Public Function ConsultarActividadesParaPlaneacionSeguimientoBcp(idEmpresa As Integer, idMonitoreoBcp As Integer, actualizarEstado As Boolean) As LogicaNegocio.DsActividadMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarActividadesParaPlaneacionSeguimientoBcp
        Dim gestor As GestorBCP.GestorPlanMejoramientoRiesgo = GestorBCP.GestorPlanMejoramientoRiesgo.getInstance()
        Return gestor.ConsultarActividadesParaPlanearSeguimiento(idEmpresa, idMonitoreoBcp, actualizarEstado)
    End Function


    ''' <summary>
    ''' getInstance is called without parentheses here, which Visual Basic treats as the same
    ''' parameterless call used elsewhere.
    ''' </summary>
    Public Function ConsultarAlertasAsociadasAccionMejoramiento(idAccionMejoramientoBcp As Integer) As LogicaNegocio.DsRecordatorioBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarAlertasAsociadasAccionMejoramiento
        Dim gestor As GestorBCP.GestorAccionMejoramientoBcp = GestorBCP.GestorAccionMejoramientoBcp.getInstance
        Return gestor.ConsultarAlertasAsociadasAccionMejoramiento(idAccionMejoramientoBcp)
    End Function

    ''' <summary>
    ''' Forwards an action dataset to the action manager's follow-up-planning save. Nothing is
    ''' returned.
    ''' </summary>
    Public Sub GuardarPlaneacionSeguimientoAccionMejoramientoBcp(accionMejoramiento As LogicaNegocio.DsAccionMejoramientoBcp) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarPlaneacionSeguimientoAccionMejoramientoBcp
        Dim gestor As GestorBCP.GestorAccionMejoramientoBcp = GestorBCP.GestorAccionMejoramientoBcp.getInstance()
        gestor.GuardarPlaneacionSeguimientoAccionMejoramientoBcp(accionMejoramiento)
    End Sub

#Region "RECORDATORIO BCP"

    ''' <summary>
    ''' Loads one reminder by id from GestorRecordatorioBcp. The local variable is capitalised,
    ''' unlike the other methods, with no effect on behavior.
    ''' </summary>
    Public Function ConsultarRecordatorioBcpPorId(idAlertaBcp As Integer) As LogicaNegocio.DsRecordatorioBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRecordatorioBcpPorId
        Dim GestorRecordatorio As GestorBCP.GestorRecordatorioBcp = GestorBCP.GestorRecordatorioBcp.getInstance()
        Return GestorRecordatorio.ConsultarRecordatorioBcpPorId(idAlertaBcp)
    End Function


    ''' <summary>
    ''' Lists the staff linked to one reminder. The result uses the same reminder dataset type.
    ''' </summary>
    Public Function ConsultarFuncionariosAlertadosPorRecordatorioBcp(idAlertaBcp As Integer) As LogicaNegocio.DsRecordatorioBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarFuncionariosAlertadosPorRecordatorioBcp
        Dim GestorRecordatorio As GestorBCP.GestorRecordatorioBcp = GestorBCP.GestorRecordatorioBcp.getInstance()
        Return GestorRecordatorio.ConsultarFuncionariosAlertadosPorRecordatorioBcp(idAlertaBcp)
    End Function


    ''' <summary>
    ''' Returns the Integer produced by the reminder manager's save. It is the only save in this
    ''' class with a typed Integer result.
    ''' </summary>
    Public Function GuardarRecordatorioBcp(recordatorio As LogicaNegocio.DsRecordatorioBcp) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarRecordatorioBcp
        Dim GestorRecordatorio As GestorBCP.GestorRecordatorioBcp = GestorBCP.GestorRecordatorioBcp.getInstance()
        Return GestorRecordatorio.GuardarRecordatorioBcp(recordatorio)
    End Function


    ''' <summary>
    ''' Saves the staff links carried in a reminder dataset. Nothing is returned.
    ''' </summary>
    Public Sub GuardarFuncionariosAlertados(funcionarioAlertado As LogicaNegocio.DsRecordatorioBcp) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarFuncionariosAlertados
        Dim gestorRecordatorio As GestorBCP.GestorRecordatorioBcp = GestorBCP.GestorRecordatorioBcp.getInstance()
        gestorRecordatorio.GuardarFuncionariosAlertados(funcionarioAlertado)
    End Sub


    ''' <summary>
    ''' Removes one staff link, addressed by the pair of staff id and reminder id, in that order.
    ''' </summary>
    Public Sub EliminarRelacionRecordatorioFuncionario(idFuncionario As Integer, idAlertaBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.EliminarRelacionRecordatorioFuncionario
        Dim GestorRecordatorio As GestorBCP.GestorRecordatorioBcp = GestorBCP.GestorRecordatorioBcp.getInstance()
        GestorRecordatorio.EliminarRelacionRecordatorioFuncionario(idFuncionario, idAlertaBcp)
    End Sub

    ''' <summary>
    ''' Deletes a whole reminder by its id. The link removal above addresses a single staff link
    ''' instead.
    ''' </summary>
    Public Sub EliminarRecordatorio(idAlertaBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.EliminarRecordatorio
        Dim GestorRecordatorio As GestorBCP.GestorRecordatorioBcp = GestorBCP.GestorRecordatorioBcp.getInstance()
        GestorRecordatorio.EliminarRecordatorio(idAlertaBcp)
    End Sub

#End Region

#End Region

#Region "EJECUCION SEGUIMIENTO"

    ''' <summary>
    ''' Execution-phase counterpart of ConsultarActividadesParaPlaneacionSeguimientoBcp, with the
    ''' same three arguments forwarded unchanged to the plan manager.
    ''' </summary>
    Public Function ConsultarActividadesParaEjecucionSeguimiento(idEmpresa As Integer, idMonitoreoBcp As Integer, actualizarEstado As Boolean) As LogicaNegocio.DsActividadMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarActividadesParaEjecucionSeguimiento
        Dim gestor As GestorBCP.GestorPlanMejoramientoRiesgo = GestorBCP.GestorPlanMejoramientoRiesgo.getInstance()
        Return gestor.ConsultarActividadesParaEjecucionSeguimiento(idEmpresa, idMonitoreoBcp, actualizarEstado)
    End Function


    ''' <summary>
    ''' Forwards an activity dataset to the plan manager's save of action effectiveness.
    ''' </summary>
    Public Sub GuardarEfectividadAccionesPorActividad(efectividadAcciones As LogicaNegocio.DsActividadMonitoreo) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarEfectividadAccionesPorActividad
        Dim gestor As GestorBCP.GestorPlanMejoramientoRiesgo = GestorBCP.GestorPlanMejoramientoRiesgo.getInstance()
        gestor.GuardarEfectividadAccionesPorActividad(efectividadAcciones)
    End Sub

    ''' <summary>
    ''' Forwards the action id, a raw state id and a comment to the action manager. No range check
    ''' is made on idEstadoAccion here.
    ''' </summary>
    Public Sub GuardarEstadoDeAccionMejoramiento(idAccionMejoramientoBcp As Integer, idEstadoAccion As Integer, comentario As String) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarEstadoDeAccionMejoramiento
        Dim gestor As GestorBCP.GestorAccionMejoramientoBcp = GestorBCP.GestorAccionMejoramientoBcp.getInstance()
        gestor.GuardarEstadoDeAccionMejoramiento(idAccionMejoramientoBcp, idEstadoAccion, comentario)
    End Sub

    ''' <summary>
    ''' State reasons for one action are served by GestorMotivoEstadoAccionBcp.
    ''' </summary>
    Public Function ConsultarMotivosDeEstadoPorAccionMejoramiento(idAccionMejoramientoBcp As Integer) As LogicaNegocio.DsMotivoEstadoAccionBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarMotivosDeEstadoPorAccionMejoramiento
        Dim gestor As GestorBCP.GestorMotivoEstadoAccionBcp = GestorBCP.GestorMotivoEstadoAccionBcp.getInstance()
        Return gestor.ConsultarMotivosDeEstadoPorAccionMejoramiento(idAccionMejoramientoBcp)
    End Function

    ''' <summary>
    ''' Forwards a state-reason dataset to the state-reason manager's selection save.
    ''' </summary>
    Public Sub GuardarSeleccionEstadoAccion(dsMotivoEstado As LogicaNegocio.DsMotivoEstadoAccionBcp) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarSeleccionEstadoAccion
        Dim gestor As GestorBCP.GestorMotivoEstadoAccionBcp = GestorBCP.GestorMotivoEstadoAccionBcp.getInstance()
        gestor.GuardarSeleccionEstadoAccion(dsMotivoEstado)
    End Sub

    ''' <summary>
    ''' Loads one state reason by its id.
    ''' </summary>
    Public Function ConsultaMotivoEstadoAccionporId(idMotivoEstadoAccionBcp As Integer) As LogicaNegocio.DsMotivoEstadoAccionBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultaMotivoEstadoAccionporId
        Dim gestor As GestorBCP.GestorMotivoEstadoAccionBcp = GestorBCP.GestorMotivoEstadoAccionBcp.getInstance()
        Return gestor.ConsultaMotivoEstadoAccionporId(idMotivoEstadoAccionBcp)
    End Function

    ''' <summary>
    ''' Deletes one state reason by its id, on the same manager that loads it.
    ''' </summary>
    Public Sub EliminarMotivoEstadoAccionBcp(idMotivoEstadoAccionBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.EliminarMotivoEstadoAccionBcp
        Dim gestor As GestorBCP.GestorMotivoEstadoAccionBcp = GestorBCP.GestorMotivoEstadoAccionBcp.getInstance()
        gestor.EliminarMotivoEstadoAccionBcp(idMotivoEstadoAccionBcp)
    End Sub

    ''' <summary>
    ''' Saves one state-reason dataset. With the load and delete above, this gives a full
    ''' single-record cycle on one manager.
    ''' </summary>
    Public Sub GuardarMotivoEstadoAccionBcp(motivoEstado As LogicaNegocio.DsMotivoEstadoAccionBcp) Implements LogicaNegocio.BCP.IMonitoreoBcp.GuardarMotivoEstadoAccionBcp
        Dim gestor As GestorBCP.GestorMotivoEstadoAccionBcp = GestorBCP.GestorMotivoEstadoAccionBcp.getInstance()
        gestor.GuardarMotivoEstadoAccionBcp(motivoEstado)
    End Sub

    ''' <summary>
    ''' Returns an Integer count from the state-reason manager. State id first: (2, 4) counts
    ''' actions in state 2 for cycle 4.
    ''' </summary>
    Public Function ConsultarNumeroAccionesMejoramientoPorIdEstadoAccion(idEstadoAccion As Integer, idMonitoreoBcp As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarNumeroAccionesMejoramientoPorIdEstadoAccion
        Dim gestor As GestorBCP.GestorMotivoEstadoAccionBcp = GestorBCP.GestorMotivoEstadoAccionBcp.getInstance()
        Return gestor.ConsultarNumeroAccionesMejoramientoPorIdEstadoAccion(idEstadoAccion, idMonitoreoBcp)
    End Function
#End Region


#End Region

#End Region

#Region "CAMBIO EN MODELO DE RIESGO"
    ''' <summary>
    ''' Reads the risk-model change data for a company from GestorModeloRiesgoBcp, the only use of
    ''' that manager here.
    ''' </summary>
    Public Function ConsultarCambioEnModeloRiesgo(idEmpresa As Integer) As LogicaNegocio.DsModRiesgo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarCambioEnModeloRiesgo
        Dim gestor As GestorBCP.GestorModeloRiesgoBcp = GestorBCP.GestorModeloRiesgoBcp.getInstance()
        Return gestor.ConsultarCambioEnModeloRiesgo(idEmpresa)
    End Function

    ''' <summary>
    ''' Variant of the category historic averaging that also goes to the category manager under a
    ''' distinct method name, with the same company and cycle arguments.
    ''' </summary>
    Public Sub CalcularPromedioPEyRRParaHistoricoPorCategoriaConCambioModelo(idEmpresa As Integer, idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.CalcularPromedioPEyRRParaHistoricoPorCategoriaConCambioModelo
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        gestor.CalcularPromedioPEyRRParaHistoricoPorCategoriaConCambioModelo(idEmpresa, idMonitoreoBcp)
    End Sub
#End Region

#Region "CALCULO EXPOSICION A RIESGO"


    ''' <summary>
    ''' Triggers the exposure calculation for area type by category on the area-type manager.
    ''' Nothing is returned.
    ''' </summary>
    Public Sub CalcularExposicionARiesgoDeTipoAreaAndCategoria(idEmpresa As Integer, idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.CalcularExposicionARiesgoDeTipoAreaAndCategoria
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        gestor.CalcularExposicionARiesgoDeTipoAreaAndCategoria(idEmpresa, idMonitoreoBcp)
    End Sub
    ''' <summary>
    ''' Returns a Decimal total unchanged from the category manager for one category and cycle.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea(idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea(idCategoriaBcp, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Category exposure data for the plan, keyed only by the monitoring id.
    ''' </summary>
    Public Function ConsultarDatosExposicionARiesgosDelPlanPorCategoria(idMonitoreoBcp As Integer) As LogicaNegocio.DsCategoriaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarDatosExposicionARiesgosDelPlanPorCategoria
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ConsultarDatosExposicionARiesgosDelPlanPorCategoria(idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Decimal weighting for one category in the area-type view, returned unchanged.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaATipoArea(idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaATipoArea
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaATipoArea(idCategoriaBcp, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Integer ranking for one category in the area-type view.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaATipoArea(idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerRankingExpoRiesgoPorCategoriaAsociadaATipoArea
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerRankingExpoRiesgoPorCategoriaAsociadaATipoArea(idCategoriaBcp, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Decimal weighting for one area type across categories, from the area-type manager.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoPorTipoSegunCategorias(idTipoArea As Integer, idMonitoreoBcp As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerPonderacionExpoRiesgoPorTipoSegunCategorias
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ObtenerPonderacionExpoRiesgoPorTipoSegunCategorias(idTipoArea, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Integer ranking for one area type across categories.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoPorTipoSegunCategorias(idTipoArea As Integer, idMonitoreoBcp As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerRankingExpoRiesgoPorTipoSegunCategorias
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ObtenerRankingExpoRiesgoPorTipoSegunCategorias(idTipoArea, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Area counterpart of CalcularExposicionARiesgoDeTipoAreaAndCategoria, on the area manager. It
    ''' returns nothing.
    ''' </summary>
    Public Sub CalcularExposicionARiesgoDeAreaAndCategoria(idEmpresa As Integer, idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.CalcularExposicionARiesgoDeAreaAndCategoria
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        gestor.CalcularExposicionARiesgoDeAreaAndCategoria(idEmpresa, idMonitoreoBcp)
    End Sub

    ''' <summary>
    ''' Decimal weighting for one area across categories.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoPorAreaSegunCategorias(idArea As Integer, idMonitoreoBcp As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerPonderacionExpoRiesgoPorAreaSegunCategorias
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ObtenerPonderacionExpoRiesgoPorAreaSegunCategorias(idArea, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Integer ranking for one area across categories.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoPorAreaSegunCategorias(idArea As Integer, idMonitoreoBcp As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerRankingExpoRiesgoPorAreaSegunCategorias
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ObtenerRankingExpoRiesgoPorAreaSegunCategorias(idArea, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Category weighting in the area view comes from the category manager.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAArea(idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAArea
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAArea(idCategoriaBcp, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Category ranking in the area view, also from the category manager.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaAArea(idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerRankingExpoRiesgoPorCategoriaAsociadaAArea
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerRankingExpoRiesgoPorCategoriaAsociadaAArea(idCategoriaBcp, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Unlike its area-type sibling, this category total in the area view is served by the area
    ''' manager.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAArea(idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAArea
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAArea(idCategoriaBcp, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Activity counterpart of the exposure calculation, on the activity manager. It returns
    ''' nothing.
    ''' </summary>
    Public Sub CalcularExposicionARiesgoDeActividadAndCategoria(idEmpresa As Integer, idMonitoreoBcp As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.CalcularExposicionARiesgoDeActividadAndCategoria
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        gestor.CalcularExposicionARiesgoDeActividadAndCategoria(idEmpresa, idMonitoreoBcp)
    End Sub

    ''' <summary>
    ''' Decimal weighting for one activity across categories.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoPorActividadSegunCategorias(idActividadCritica As Integer, idMonitoreoBcp As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerPonderacionExpoRiesgoPorActividadSegunCategorias
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ObtenerPonderacionExpoRiesgoPorActividadSegunCategorias(idActividadCritica, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Integer ranking for one activity across categories.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoPorActividadSegunCategorias(idActividadCritica As Integer, idMonitoreoBcp As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerRankingExpoRiesgoPorActividadSegunCategorias
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ObtenerRankingExpoRiesgoPorActividadSegunCategorias(idActividadCritica, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' Category weighting in the activity view, from the category manager.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAActividad(idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAActividad
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAActividad(idCategoriaBcp, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Category ranking in the activity view, from the category manager.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoPorCategoriaAsociadaAActividad(idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerRankingExpoRiesgoPorCategoriaAsociadaAActividad
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerRankingExpoRiesgoPorCategoriaAsociadaAActividad(idCategoriaBcp, idMonitoreoBcp)
    End Function
    ''' <summary>
    ''' The category total in the activity view is served by the activity manager, mirroring the
    ''' area case above.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoPorCategoriaAsociadaAActividad(idCategoriaBcp As Integer, idMonitoreoBcp As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAActividad
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAActividad(idCategoriaBcp, idMonitoreoBcp)
    End Function
#Region "PlanesAccionMejorRequerimiento"

    ''' <summary>
    ''' Requirement-level exposure calculation for one area type. The order is company, monitoring,
    ''' area type, with the area type last.
    ''' </summary>
    Public Sub CalcularExposicionARiesgoDeRequerimientosPorTipoArea(idEmpresa As Integer, idMonitoreoBcp As Integer, idTipoArea As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.CalcularExposicionARiesgoDeRequerimientosPorTipoArea
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        gestor.CalcularExposicionARiesgoDeRequerimientosPorTipoArea(idEmpresa, idMonitoreoBcp, idTipoArea)
    End Sub
    ''' <summary>
    ''' Here the monitoring id comes before the area-type id, the reverse of most area-type queries
    ''' above.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosATipoArea(idMonitoreoBcp As Integer, idTipoArea As Integer) As LogicaNegocio.DsRequerimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRequerimientosAsociadosATipoArea
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ConsultarRequerimientosAsociadosATipoArea(idMonitoreoBcp, idTipoArea)
    End Function

    ''' <summary>
    ''' Four positional ids in the order requirement, category, monitoring, area type; for example,
    ''' (21, 6, 4, 2).
    ''' </summary>
    Public Function ConsultarExpoRiesgoDeRequerimientoPorCategoria(idRequerimientoBcp As Integer, idCategoriaBcp As Integer, idMonitoreoBcp As Integer, idTipoArea As Integer) As LogicaNegocio.DsTipoAreaMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarExpoRiesgoDeRequerimientoPorCategoria
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ConsultarExpoRiesgoDeRequerimientoPorCategoria(idRequerimientoBcp, idCategoriaBcp, idMonitoreoBcp, idTipoArea)
    End Function
    ''' <summary>
    ''' Decimal weighting of one requirement within an area type, in the order requirement,
    ''' monitoring, area type.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(idRequerimiento As Integer, idMonitoreoBcp As Integer, idTipoArea As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerPonderacionExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ObtenerPonderacionExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(idRequerimiento, idMonitoreoBcp, idTipoArea)
    End Function

    ''' <summary>
    ''' Integer ranking of one requirement within an area type, with the same argument order as the
    ''' weighting.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(idRequerimientoBcp As Integer, idMonitoreoBcp As Integer, idTipoArea As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerRankingExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias
        Dim gestor As GestorBCP.GestorTipoAreaMonitoreo = GestorBCP.GestorTipoAreaMonitoreo.getInstance()
        Return gestor.ObtenerRankingExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(idRequerimientoBcp, idMonitoreoBcp, idTipoArea)
    End Function


    ''' <summary>
    ''' Category weighting over the requirements of one area type, from the category manager.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeTipoArea(idCategoriaBcp As Integer, idMonitoreoBcp As Integer, idTipoArea As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeTipoArea
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeTipoArea(idCategoriaBcp, idMonitoreoBcp, idTipoArea)
    End Function

    ''' <summary>
    ''' Category ranking over the requirements of one area type.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeTipoArea(idCategoriaBcp As Integer, idMonitoreoBcp As Integer, idTipoArea As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeTipoArea
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeTipoArea(idCategoriaBcp, idMonitoreoBcp, idTipoArea)
    End Function

    ''' <summary>
    ''' Decimal category total over the requirements of one area type.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeTipoArea(idCategoriaBcp As Integer, idMonitoreoBcp As Integer, idTipoArea As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeTipoArea
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeTipoArea(idCategoriaBcp, idMonitoreoBcp, idTipoArea)
    End Function

    ''' <summary>
    ''' Area counterpart of the requirement-level calculation. The order is company, monitoring,
    ''' area.
    ''' </summary>
    Public Sub CalcularExposicionARiesgoDeRequerimientosPorArea(idEmpresa As Integer, idMonitoreoBcp As Integer, idArea As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.CalcularExposicionARiesgoDeRequerimientosPorArea
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        gestor.CalcularExposicionARiesgoDeRequerimientosPorArea(idEmpresa, idMonitoreoBcp, idArea)
    End Sub

    ''' <summary>
    ''' Monitoring id first, then area, matching ConsultarRequerimientosAsociadosATipoArea.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosAArea(idMonitoreoBcp As Integer, idArea As Integer) As LogicaNegocio.DsRequerimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRequerimientosAsociadosAArea
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarRequerimientosAsociadosAArea(idMonitoreoBcp, idArea)
    End Function


    ''' <summary>
    ''' Requirement exposure by category in the area view. The four ids go in the order requirement,
    ''' category, monitoring, area.
    ''' </summary>
    Public Function ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorArea(idRequerimientoBcp As Integer, idCategoriaBcp As Integer, idMonitoreoBcp As Integer, idArea As Integer) As LogicaNegocio.DsAreaMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorArea
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorArea(idRequerimientoBcp, idCategoriaBcp, idMonitoreoBcp, idArea)
    End Function
    ''' <summary>
    ''' Decimal weighting of one requirement within an area.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoDeReqAsociadoAreaSegunCategorias(idRequerimiento As Integer, idMonitoreoBcp As Integer, idArea As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerPonderacionExpoRiesgoDeReqAsociadoAreaSegunCategorias
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ObtenerPonderacionExpoRiesgoDeReqAsociadoAreaSegunCategorias(idRequerimiento, idMonitoreoBcp, idArea)
    End Function
    ''' <summary>
    ''' Integer ranking of one requirement within an area.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoDeReqAsociadoAreaSegunCategorias(idRequerimientoBcp As Integer, idMonitoreoBcp As Integer, idArea As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerRankingExpoRiesgoDeReqAsociadoAreaSegunCategorias
        Dim gestor As GestorBCP.GestorAreaMonitoreoBcp = GestorBCP.GestorAreaMonitoreoBcp.getInstance()
        Return gestor.ObtenerRankingExpoRiesgoDeReqAsociadoAreaSegunCategorias(idRequerimientoBcp, idMonitoreoBcp, idArea)
    End Function

    ''' <summary>
    ''' Category weighting over the requirements of one area, from the category manager.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeArea(idCategoriaBcp As Integer, idMonitoreoBcp As Integer, idArea As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeArea
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeArea(idCategoriaBcp, idMonitoreoBcp, idArea)
    End Function
    ''' <summary>
    ''' Category ranking over the requirements of one area.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeArea(idCategoriaBcp As Integer, idMonitoreoBcp As Integer, idArea As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeArea
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeArea(idCategoriaBcp, idMonitoreoBcp, idArea)
    End Function
    ''' <summary>
    ''' Decimal category total over the requirements of one area.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeArea(idCategoriaBcp As Integer, idMonitoreoBcp As Integer, idArea As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeArea
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeArea(idCategoriaBcp, idMonitoreoBcp, idArea)
    End Function
    ''' <summary>
    ''' Activity counterpart of the requirement-level calculation. The order is company, monitoring,
    ''' activity.
    ''' </summary>
    Public Sub CalcularExposicionARiesgoDeRequerimientosPorActividad(idEmpresa As Integer, idMonitoreoBcp As Integer, idActividadCritica As Integer) Implements LogicaNegocio.BCP.IMonitoreoBcp.CalcularExposicionARiesgoDeRequerimientosPorActividad
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        gestor.CalcularExposicionARiesgoDeRequerimientosPorActividad(idEmpresa, idMonitoreoBcp, idActividadCritica)
    End Sub
    ''' <summary>
    ''' Monitoring id first, then activity, like the area-type and area versions.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosAActividad(idMonitoreoBcp As Integer, idActividadCritica As Integer) As LogicaNegocio.DsRequerimientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarRequerimientosAsociadosAActividad
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ConsultarRequerimientosAsociadosAActividad(idMonitoreoBcp, idActividadCritica)
    End Function

    ''' <summary>
    ''' Requirement exposure by category in the activity view, in the order requirement, category,
    ''' monitoring, activity.
    ''' </summary>
    Public Function ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorActividad(idRequerimientoBcp As Integer, idCategoriaBcp As Integer, idMonitoreoBcp As Integer, idActividadCritica As Integer) As LogicaNegocio.DsActividadMonitoreo Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorActividad
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorActividad(idRequerimientoBcp, idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
    End Function

    ''' <summary>
    ''' Decimal weighting of one requirement within an activity.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoDeReqAsociadoActividadSegunCategorias(idRequerimiento As Integer, idMonitoreoBcp As Integer, idActividadCritica As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerPonderacionExpoRiesgoDeReqAsociadoActividadSegunCategorias
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ObtenerPonderacionExpoRiesgoDeReqAsociadoActividadSegunCategorias(idRequerimiento, idMonitoreoBcp, idActividadCritica)
    End Function

    ''' <summary>
    ''' Integer ranking of one requirement within an activity.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoDeReqAsociadoActividadSegunCategorias(idRequerimientoBcp As Integer, idMonitoreoBcp As Integer, idActividadCritica As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerRankingExpoRiesgoDeReqAsociadoActividadSegunCategorias
        Dim gestor As GestorBCP.GestorActividadMonitoreo = GestorBCP.GestorActividadMonitoreo.getInstance()
        Return gestor.ObtenerRankingExpoRiesgoDeReqAsociadoActividadSegunCategorias(idRequerimientoBcp, idMonitoreoBcp, idActividadCritica)
    End Function
    ''' <summary>
    ''' Category weighting over the requirements of one activity, from the category manager.
    ''' </summary>
    Public Function ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeActividad(idCategoriaBcp As Integer, idMonitoreoBcp As Integer, idActividadCritica As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeActividad
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeActividad(idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
    End Function
    ''' <summary>
    ''' Category ranking over the requirements of one activity.
    ''' </summary>
    Public Function ObtenerRankingExpoRiesgoDeCategoriaPorReqDeActividad(idCategoriaBcp As Integer, idMonitoreoBcp As Integer, idActividadCritica As Integer) As Integer Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeActividad
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeActividad(idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
    End Function
    ''' <summary>
    ''' Decimal category total over the requirements of one activity.
    ''' </summary>
    Public Function ObtenerTotalExpoRiesgoDeCategoriaPorReqDeActividad(idCategoriaBcp As Integer, idMonitoreoBcp As Integer, idActividadCritica As Integer) As Decimal Implements LogicaNegocio.BCP.IMonitoreoBcp.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeActividad
        Dim gestor As GestorBCP.GestorCategoriaMonitoreo = GestorBCP.GestorCategoriaMonitoreo.getInstance()
        Return gestor.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeActividad(idCategoriaBcp, idMonitoreoBcp, idActividadCritica)
    End Function

#End Region

#End Region

#Region "Repotes Posteriores al Monitoreo"
#Region "Generar siguiente Monitoreo Bcp"
    ''' <summary>
    ''' Previous-cycle counterpart of CargarMonitoreoActualDeBcp, on the same monitoring manager and
    ''' keyed by company.
    ''' </summary>
    Public Function CargarMonitoreoAnteriorDeBcp(idEmpresa As Integer) As LogicaNegocio.DsMonitoreoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.CargarMonitoreoAnteriorDeBcp
        Dim gestor As GestorBCP.GestorMonitoreoBcp = GestorBCP.GestorMonitoreoBcp.getInstance()
        Return gestor.CargarMonitoreoAnteriorDeBcp(idEmpresa)
    End Function

    ''' <summary>
    ''' Takes a monitoring id, not a company id. Callers can take that id from the dataset that
    ''' CargarMonitoreoAnteriorDeBcp returns.
    ''' </summary>
    Public Function ConsultarAccionesMejDeMonitoreoAnterior(idMonitoreoBcp As Integer) As LogicaNegocio.DsAccionMejoramientoBcp Implements LogicaNegocio.BCP.IMonitoreoBcp.ConsultarAccionesMejDeMonitoreoAnterior
        Dim gestor As GestorBCP.GestorAccionMejoramientoBcp = GestorBCP.GestorAccionMejoramientoBcp.getInstance()
        Return gestor.ConsultarAccionesMejDeMonitoreoAnterior(idMonitoreoBcp)
    End Function
#End Region
#End Region
End Class
