Imports Com.Alvozo.LogicaNegocio


Namespace SistemaGestionRiesgos

    ''' <summary>
    ''' Declares data access for non-compliance reasons within a monitoring and their links to study
    ''' offices. Reasons are read by guide and monitoring, by threat and monitoring, by id, or by
    ''' text within a monitoring. Saves, deletes and link changes take a caller-supplied IDataBase,
    ''' so one database object can carry a reason and its office links.
    ''' </summary>
    Public Interface IDaoMotivoIncumplimiento
        Function ConsultarMotivosPorIdGuiaAndIdMonitoreo(ByVal idGuia As Integer, ByVal idMonitoreo As Integer) As DsMotivoIncumplimiento
        ''' <summary>
        ''' The count of office links that use a reason is available before
        ''' EliminarMotivoIncumplimiento, which is keyed by the same id.
        ''' </summary>
        Function ContarMotivoIncumplimientoEnOficinaMotivoIncumplimiento(ByVal id As Integer) As Integer
        Sub EliminarMotivoIncumplimiento(ByVal id As Integer, ByVal db As IDataBase)
        Function InsertarRelacionOficinaMotivoIncumplimiento(ByVal fila As DsMotivoIncumplimiento.TblMotivoIncumplimientoRow, ByVal db As IDataBase)
        Sub EliminarRelacionOficinaMotivoIncumplimiento(ByVal idOficinaMotivoIncumplimiento As Integer, ByVal db As IDataBase)
        Function ConsultarMotivoIncumplimientoPoridMotivoIncumplimiento(ByVal idMotivoIncumplimiento As Integer) As DsMotivoIncumplimiento
        Function ConsultarMotivoIncumplimientoPorMotivoAndIdMonitoreo(ByVal motivo As String, ByVal idMonitoreoActual As Integer) As DsMotivoIncumplimiento
        Function GuardarMotivoIncumplimiento(ByVal motivo As DsMotivoIncumplimiento, ByVal db As IDataBase) As Integer
        Function ConsultarIncumplimientosPorAmenazaAndMonitoreo(ByVal idEstudioAmenaza As Integer, ByVal idMonitoreoActual As Integer) As DsMotivoIncumplimiento
        Function ConsultarMotivosIncumplimientoPorIDMonitoreo(ByVal idMonitoreoActual As Integer)
        ''' <summary>
        ''' Counts how often one reason appears for one study office, unlike the count above, which
        ''' spans every office.
        ''' </summary>
        Function ConsultarNumeroVecesPresecenciaMotivoIncEnOficina(ByVal idEstudioOficina As Integer, ByVal idMotivoIncumplimiento As Integer) As Integer

    End Interface


End Namespace
