' Declares data access for self-assurance guides of controls. Two save methods each take one typed
' guide row and an IDataBase from the caller, and each returns an Integer. Every read takes only
' Integer ids: study office, guide, study, or study area with study control. A caller can walk one
' office guide threat by threat, first reading its threats and then the controls of each threat.
Imports Com.Alvozo.LogicaNegocio


Namespace SistemaGestionRiesgos

    Public Interface IDaoGuiaAutoaseguramientoControl
        Function GuardarFilaGuiaAutoaseguramiento(ByVal fila As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow, ByVal db As IDataBase) As Integer
        Function ConsultarGuiaPorIdOficina(ByVal idEstudioOficina As Integer, ByVal idMonitoreoActual As Integer) As DsGuiaAutoaseguramientoControl
        Function ConsultarAmenazasDeGuiaPorIdEstudioOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenazaOficina
        Function ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenaza(ByVal idEstudioOficina As Integer, ByVal idEstudioAmenaza As Integer) As DsGuiaAutoaseguramientoControl
        Function GuardarEvaluacionMonitoreoCumplimientoPorAmenaza(ByVal filaGuiaAutoaseguramiento As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow, ByVal db As IDataBase) As Integer
        Function ConsultarFilaGuiaPoridGuia(ByVal idGuia As Integer) As DsGuiaAutoaseguramientoControl
        ''' <summary>
        ''' The two generators share the same study-id key and return type, one producing unanswered
        ''' guides and the other filled-in guides.
        ''' </summary>
        Function GenerarGuiasAutoaseguramientoSinResponder(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl
        Function ConsultarCargoSupervisorYEjecutorPorIdEstudioAreaAndIdEstudioControl(ByVal idEstudioArea As Integer, ByVal idEstudioControl As Integer) As DsEstudioAreaControl
        Function GenerarGuiasAutoaseguramientoDiligenciada(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl

    End Interface


End Namespace
