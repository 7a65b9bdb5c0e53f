' Implements the stage-one risk management interface as a thin facade. Every method obtains a
' manager through its getInstance call, forwards its arguments to one manager method, and returns
' that result unchanged. Study work goes to GestorEstudio, scenario queries to
' GestorEstudioEscenario and area queries to GestorEstudioArea. Characterization, technical sheet,
' requirement and documentation work goes to GestorCaracterizacion. The class declares no fields,
' so it keeps no state between calls, and any validation, persistence or error handling happens
' inside the managers. Several interface methods map to manager methods with different names, and
' three of them share one application lookup by study.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR
Public Class SistemaGestionRiesgosEtapaUno
    Implements ISistemaGestionRiesgosEtapaUno


    ''' <summary>
    ''' Returns the manager's studies data set for one company id as is; no filtering or
    ''' empty-result handling is done here.
    ''' </summary>
    Public Function ConsultarEstudios(ByVal idEmpresa As Integer) As LogicaNegocio.DsEstudio Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarEstudios
        Dim ge As GestorEstudio
        ' The manager is fetched on each call instead of being kept in a field, which keeps this
        ' class stateless; every method below repeats this pattern.
        ge = GestorEstudio.getInstance
        Return ge.ConsultarEstudios(idEmpresa)
    End Function

    ''' <summary>
    ''' Declared as Object, so it passes back whatever the manager's GuardarEstudio yields without
    ''' typing it, and callers must cast the value to use it.
    ''' </summary>
    Public Function GuardarEstudio(ByVal estudio As LogicaNegocio.DsEstudio) As Object Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.GuardarEstudio
        Dim ge As GestorEstudio
        ge = GestorEstudio.getInstance
        Return ge.GuardarEstudio(estudio)
    End Function

    ''' <summary>
    ''' Loading a single study by its own id goes to ConsultarEstudioPoridEstudio, whereas
    ''' ConsultarEstudios above is keyed by company id.
    ''' </summary>
    Public Function CargarEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudio Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.CargarEstudio
        Dim ge As GestorEstudio
        ge = GestorEstudio.getInstance
        Return ge.ConsultarEstudioPoridEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Both the company id and the name are forwarded in that order; how names are matched is
    ''' decided by the manager.
    ''' </summary>
    Public Function BuscarEstudioPorNombre(ByVal idEmpresa As Integer, ByVal nombreEstudio As String) As LogicaNegocio.DsEstudio Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.BuscarEstudioPorNombre
        Dim ge As GestorEstudio
        ge = GestorEstudio.getInstance
        Return ge.BuscarEstudioPorNombre(idEmpresa, nombreEstudio)
    End Function

    ''' <summary>
    ''' Nothing is caught or returned here, so the only way a failed deletion reaches the caller is
    ''' an exception propagating from the manager.
    ''' </summary>
    Public Sub EliminarEstudio(ByVal idEstudio As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.EliminarEstudio
        Dim ge As GestorEstudio
        ge = GestorEstudio.getInstance
        ge.EliminarEstudio(idEstudio)
    End Sub

    ''' <summary>
    ''' Parameter order is tipo, empresa, estudio, while ConsultarEscenariosProceso takes estudio,
    ''' tipo, empresa; because all three are Integer, mixing the two orders compiles and silently
    ''' swaps ids.
    ''' </summary>
    Public Function ConsultarEscenariosEstudios(ByVal IdTipoEscenario As Integer, ByVal IdEmpresa As Integer, ByVal IdEstudio As Integer) As LogicaNegocio.DsEstudioEscenario Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarEscenariosEstudios
        Dim ge As GestorEstudioEscenario
        ge = GestorEstudioEscenario.getInstance
        Return ge.ConsultarEscenariosEstudios(IdTipoEscenario, IdEmpresa, IdEstudio)
    End Function

    ''' <summary>
    ''' CargarAplicacion, ConsultarAplicacion and CargarFichaTecnicaA all delegate to the same
    ''' ConsultarAplicacionPoridEstudio call with a study id, so any change to that manager method
    ''' affects all three.
    ''' </summary>
    Public Function CargarAplicacion(ByVal idEstudio As Integer) As LogicaNegocio.DsAplicacion Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.CargarAplicacion
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        Return ge.ConsultarAplicacionPoridEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Takes the study id before the company id and forwards them in that same order.
    ''' </summary>
    Public Function ConsultarAreasEstudios(ByVal idEstudio As Integer, ByVal idEmpresa As Integer) As LogicaNegocio.DsEstudioArea Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarAreasEstudios
        Dim ge As GestorEstudioArea
        ge = GestorEstudioArea.getInstance
        Return ge.ConsultarAreasEstudios(idEstudio, idEmpresa)
    End Function

    Public Function ConsultarEscenariosProceso(ByVal IdEstudio As Integer, ByVal IdTipoEscenario As Integer, ByVal IdEmpresa As Integer) As LogicaNegocio.DsEstudioEscenario Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarEscenariosProceso
        Dim ge As GestorEstudioEscenario
        ge = GestorEstudioEscenario.getInstance
        Return ge.ConsultarEscenariosProceso(IdEstudio, IdTipoEscenario, IdEmpresa)
    End Function

    ''' <summary>
    ''' The interface name GuardarProceso maps to the manager's GuardarCaracterizacionProcesoA,
    ''' which receives the process together with a scenario data set; the B variant further down
    ''' pairs the process with an area data set instead.
    ''' </summary>
    Public Sub GuardarProceso(ByVal dsProceso As LogicaNegocio.DsProceso, ByVal dsEstudioEscenario As LogicaNegocio.DsEstudioEscenario) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.GuardarProceso
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        ge.GuardarCaracterizacionProcesoA(dsProceso, dsEstudioEscenario)
    End Sub

    ''' <summary>
    ''' Application counterpart of GuardarProceso, saving the application data set alongside a
    ''' scenario data set; GuardarCaracterizacionAplicacionB is the area-based variant.
    ''' </summary>
    Public Sub GuardarCaracterizacionAplicacion(ByVal aplicacion As LogicaNegocio.DsAplicacion, ByVal dsEstudioEscenario As LogicaNegocio.DsEstudioEscenario) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.GuardarCaracterizacionAplicacion
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        ge.GuardarCaracterizacionAplicacion(aplicacion, dsEstudioEscenario)
    End Sub

    ''' <summary>
    ''' General characterization existence check by study id; the next method is the
    ''' process-specific check, and both return the manager's Boolean directly.
    ''' </summary>
    Public Function ConsultarExistenciaCaracterizacion(ByVal idEstudio As Integer) As Boolean Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarExistenciaCaracterizacion
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        Return ge.ConsultarExistenciaCaracterizacion(idEstudio)
    End Function

    Public Function ConsultarExistenciaCaracterizacionProceso(ByVal idEstudio As Integer) As Boolean Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarExistenciaCaracterizacionProceso
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        Return ge.ConsultarExistenciaCaracterizacionProceso(idEstudio)
    End Function

    ''' <summary>
    ''' Keyed by process id, whereas ConsultarProceso just below is keyed by study id; both return a
    ''' DsProceso from the same manager.
    ''' </summary>
    Public Function CargarProceso(ByVal IdProceso As Integer) As LogicaNegocio.DsProceso Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.CargarProceso
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        Return ge.ConsultarProcesoPoridProceso(IdProceso)
    End Function

    Public Function ConsultarProceso(ByVal IdEstudio As Integer) As LogicaNegocio.DsProceso Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarProceso
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        Return ge.ConsultarProcesoPoridEstudio(IdEstudio)
    End Function

    ''' <summary>
    ''' Second process save step, taking an area data set where GuardarProceso takes a scenario data
    ''' set.
    ''' </summary>
    Public Sub GuardarCaracterizacionProcesoB(ByVal proceso As LogicaNegocio.DsProceso, ByVal dsEstudioArea As LogicaNegocio.DsEstudioArea) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.GuardarCaracterizacionProcesoB
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        ge.GuardarCaracterizacionProcesoB(proceso, dsEstudioArea)
    End Sub

    Public Sub GuardarCaracterizacionAplicacionB(ByVal aplicacion As LogicaNegocio.DsAplicacion, ByVal dsEstudioArea As LogicaNegocio.DsEstudioArea) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.GuardarCaracterizacionAplicacionB
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        ge.GuardarCaracterizacionAplicacionB(aplicacion, dsEstudioArea)
    End Sub

    ''' <summary>
    ''' Returns the study-scenario relation data set, passing the study id and company id
    ''' positionally in the order received.
    ''' </summary>
    Public Function ConsultarRelacionEstudioEscenario(ByVal IdEstudio As Integer, ByVal IdEmpresa As Integer) As LogicaNegocio.DsEstudioEscenario Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarRelacionEstudioEscenario
        Dim ge As GestorEstudioEscenario
        ge = GestorEstudioEscenario.getInstance
        Return ge.ConsultarEstudioEscenarioPoridEscenarioAndidEstudio(IdEstudio, IdEmpresa)
    End Function

    Public Function ConsultarAplicacion(ByVal IdEstudio As Integer) As LogicaNegocio.DsAplicacion Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarAplicacion
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        Return ge.ConsultarAplicacionPoridEstudio(IdEstudio)
    End Function

    Public Function CargarFichaTecnicaA(ByVal IdEstudio As Integer) As LogicaNegocio.DsAplicacion Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.CargarFichaTecnicaA
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        Return ge.ConsultarAplicacionPoridEstudio(IdEstudio)
    End Function

    ''' <summary>
    ''' Saves only the application data set, with no scenario or area set, unlike the
    ''' characterization saves above.
    ''' </summary>
    Public Sub GuardarFichaTecnicaA(ByVal fichaT As LogicaNegocio.DsAplicacion) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.GuardarFichaTecnicaA
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        ge.GuardarFichaTecnicaA(fichaT)
    End Sub

    ''' <summary>
    ''' Takes no arguments and returns a single typed table rather than a whole data set, so the
    ''' origin list does not depend on any study or company.
    ''' </summary>
    Public Function ConsultarOrigenSistema() As LogicaNegocio.DsOrigenSistema.TblOrigenSistemaDataTable Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarOrigenSistema
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        Return ge.ConsultarOrigenSistema()
    End Function

    ''' <summary>
    ''' Part B of the technical sheet is requirement data, read back by CargarFichaTecnicaB.
    ''' </summary>
    Public Sub GuardarFichaTecnicaB(ByVal requerimiento As LogicaNegocio.DsRequerimientoAplicacion) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.GuardarFichaTecnicaB
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        ge.GuardarFichaTecnicaB(requerimiento)
    End Sub

    ''' <summary>
    ''' Keyed by application id rather than study id, unlike part A; the manager call used is
    ''' ConsultarRequerimiento.
    ''' </summary>
    Public Function CargarFichaTecnicaB(ByVal IdAplicacion As Integer) As LogicaNegocio.DsRequerimientoAplicacion Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.CargarFichaTecnicaB
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        Return ge.ConsultarRequerimiento(IdAplicacion)
    End Function

    ''' <summary>
    ''' Part C of the technical sheet is documentation data, read back by CargarFichaTecnicaC.
    ''' </summary>
    Public Sub GuardarFichaTecnicaC(ByVal documentacion As LogicaNegocio.DsDocumentacion) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.GuardarFichaTecnicaC
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        ge.GuardarFichaTecnicaC(documentacion)
    End Sub

    ''' <summary>
    ''' Also keyed by application id, delegating to the manager's ConsultarDocumentacion.
    ''' </summary>
    Public Function CargarFichaTecnicaC(ByVal IdAplicacion As Integer) As LogicaNegocio.DsDocumentacion Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.CargarFichaTecnicaC
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        Return ge.ConsultarDocumentacion(IdAplicacion)
    End Function

    ''' <summary>
    ''' Technical sheet existence is checked per study, while the documentation and requirement
    ''' checks below are checked per application.
    ''' </summary>
    Public Function ConsultarExistenciaFichaTecnica(ByVal idEstudio As Integer) As Boolean Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarExistenciaFichaTecnica
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        Return ge.ConsultarExistenciaFichaTecnica(idEstudio)
    End Function

    Public Function ConsultarExistenciaDocumentacion(ByVal idAplicacion As Integer) As Boolean Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarExistenciaDocumentacion
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        Return ge.ConsultarExistenciaDocumentacion(idAplicacion)
    End Function

    Public Function ConsultarExistenciaRequerimiento(ByVal idAplicacion As Integer) As Boolean Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarExistenciaRequerimiento
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        Return ge.ConsultarExistenciaRequerimiento(idAplicacion)
    End Function

    ''' <summary>
    ''' Forwards a study id to the manager's creation-oriented query and returns its DsEstudio as
    ''' is.
    ''' </summary>
    Public Function ConsultarEstudioParaCreacion(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudio Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarEstudioParaCreacion
        Dim ge As GestorEstudio
        ge = GestorEstudio.getInstance
        Return ge.ConsultarEstudioParaCreacion(idEstudio)
    End Function

    ''' <summary>
    ''' Filters by area id, unlike the company-keyed ConsultarEstudios and the user-keyed
    ''' ConsultarEstudiosPorUsuario.
    ''' </summary>
    Public Function ConsultarEstudiosParaEvaluador(ByVal idArea As Integer) As LogicaNegocio.DsEstudio Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarEstudiosParaEvaluador
        Dim ge As GestorEstudio
        ge = GestorEstudio.getInstance
        Return ge.ConsultarEstudiosParaEvaluador(idArea)
    End Function

    Public Function ConsultarEstudiosPorUsuario(ByVal idUsuario As Integer) As LogicaNegocio.DsEstudio Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ConsultarEstudiosPorUsuario
        Dim ge As GestorEstudio
        ge = GestorEstudio.getInstance
        Return ge.ConsultarEstudiosPorUsuario(idUsuario)
    End Function

    ''' <summary>
    ''' Returns nothing; whatever state change is applied to the given study's technical sheet is
    ''' made entirely by the manager.
    ''' </summary>
    Public Sub ActualizaEstadoFichaTecnica(ByVal idEstudio As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno.ActualizaEstadoFichaTecnica
        Dim ge As GestorCaracterizacion
        ge = GestorCaracterizacion.getInstance
        ge.ActualizaEstadoFichaTecnica(idEstudio)
    End Sub

End Class
