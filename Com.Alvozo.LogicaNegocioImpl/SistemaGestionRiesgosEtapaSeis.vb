' Exposes the sixth stage of the risk management system through the
' ISistemaGestionRiesgosEtapaSeis interface, passing every request to a manager object. Each
' method gets its manager through getInstance at the moment of the call, forwards its arguments
' unchanged and returns whatever the manager returns. All but the last method use
' GestorEstudioAreaControl; the last uses GestorEstudioArea. No validation, caching or
' transformation happens here.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR
Imports Com.Alvozo.LogicaNegocio
''' <summary>
''' The class keeps no fields, so calls do not depend on each other here and can arrive in any
''' order. Any ordering rules belong to the managers.
''' </summary>
Public Class SistemaGestionRiesgosEtapaSeis
    Implements ISistemaGestionRiesgosEtapaSeis

    ''' <summary>
    ''' The area id goes to the manager as is. The returned dataset is not filtered or checked here,
    ''' so an empty or missing result is whatever the manager produces.
    ''' </summary>
    Public Function ConsultarControlesAutomaticosPorArea(ByVal idEstudioArea As Integer) As DsEstudioAreaControl Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSeis.ConsultarControlesAutomaticosPorArea
        Dim _gestorControlPorRiesgo As GestorEstudioAreaControl
        _gestorControlPorRiesgo = GestorEstudioAreaControl.getInstance
        Return _gestorControlPorRiesgo.ConsultarControlesAutomaticosPorArea(idEstudioArea)
    End Function
    ''' <summary>
    ''' This method has the same shape as the automatic-controls query. The split between manual and
    ''' automatic controls happens entirely inside the manager.
    ''' </summary>
    Public Function ConsultarControlesManualesPorArea(ByVal idEstudioArea As Integer) As DsEstudioAreaControl Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSeis.ConsultarControlesManualesPorArea
        Dim _gestorControlPorRiesgo As GestorEstudioAreaControl
        _gestorControlPorRiesgo = GestorEstudioAreaControl.getInstance
        Return _gestorControlPorRiesgo.ConsultarControlesManualesPorArea(idEstudioArea)
    End Function
    ''' <summary>
    ''' This method takes a study id, not a study-area id. It returns nothing, so the caller only
    ''' learns of a failure through an exception thrown by the manager.
    ''' </summary>
    Public Sub ActualizacionRelacionAreaControl(ByVal idEstudio As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSeis.ActualizacionRelacionAreaControl
        Dim _gestorControlPorRiesgo As GestorEstudioAreaControl
        _gestorControlPorRiesgo = GestorEstudioAreaControl.getInstance
        Call _gestorControlPorRiesgo.ActualizacionRelacionAreaControl(idEstudio)
    End Sub
    ''' <summary>
    ''' Both arguments are Integer and are passed in this exact order. Swapping them would still
    ''' compile but would query the wrong ids.
    ''' </summary>
    Public Function ConsultarCargosEjecutores(ByVal idAreaEjecutora As Integer, ByVal idEstudioAreaControl As Integer) As DsCargo Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSeis.ConsultarCargosEjecutores
        Dim _gestorControlPorRiesgo As GestorEstudioAreaControl
        _gestorControlPorRiesgo = GestorEstudioAreaControl.getInstance
        Return _gestorControlPorRiesgo.ConsultarCargosEjecutores(idAreaEjecutora, idEstudioAreaControl)
    End Function
    ''' <summary>
    ''' This method mirrors the executor query, with the supervising area id in first position.
    ''' </summary>
    Public Function ConsultarCargosSupervisores(ByVal idAreaSupervisora As Integer, ByVal idEstudioAreaControl As Integer) As DsCargo Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSeis.ConsultarCargosSupervisores
        Dim _gestorControlPorRiesgo As GestorEstudioAreaControl
        _gestorControlPorRiesgo = GestorEstudioAreaControl.getInstance
        Return _gestorControlPorRiesgo.ConsultarCargosSupervisores(idAreaSupervisora, idEstudioAreaControl)
    End Function
    ''' <summary>
    ''' The whole dataset is handed over. The manager decides which rows and values are written.
    ''' </summary>
    Public Sub GuardarCargoEjecutorYCargoSupervisor(ByVal control As DsEstudioAreaControl) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSeis.GuardarCargoEjecutorYCargoSupervisor
        Dim _gestorControlPorRiesgo As GestorEstudioAreaControl
        _gestorControlPorRiesgo = GestorEstudioAreaControl.getInstance
        Call _gestorControlPorRiesgo.GuardarCargoEjecutorYCargoSupervisor(control)
    End Sub
    Public Function CargarControlPorIdEstudioAreaControl(ByVal idEstudioAreaControl As Integer) As DsEstudioAreaControl Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSeis.CargarControlPorIdEstudioAreaControl
        Dim _gestorControlPorRiesgo As GestorEstudioAreaControl
        _gestorControlPorRiesgo = GestorEstudioAreaControl.getInstance
        Return _gestorControlPorRiesgo.CargarControlPorIdEstudioAreaControl(idEstudioAreaControl)
    End Function

    ''' <summary>
    ''' actualizarEstado is not read here. It is only passed through to the manager.
    ''' </summary>
    Public Function ConsultarAreasPorIdEstudio(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioArea Implements ISistemaGestionRiesgosEtapaSeis.ConsultarAreasPorIdEstudio
        Dim _gestorControlPorRiesgo As GestorEstudioAreaControl
        _gestorControlPorRiesgo = GestorEstudioAreaControl.getInstance
        Return _gestorControlPorRiesgo.ConsultarAreasPorIdEstudio(idEstudio, actualizarEstado)
    End Function

    ''' <summary>
    ''' This is the one method that goes through GestorEstudioArea instead of the area-control
    ''' manager.
    ''' </summary>
    Public Sub ActualizarSeleccionImprimirDeEstudioArea(ByVal areas As DsEstudioArea) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSeis.ActualizarSeleccionImprimirDeEstudioArea
        Dim _gestorEstudioArea As GestorEstudioArea
        _gestorEstudioArea = GestorEstudioArea.getInstance
        Call _gestorEstudioArea.ActualizarSeleccionImprimirDeEstudioArea(areas)
    End Sub

End Class
