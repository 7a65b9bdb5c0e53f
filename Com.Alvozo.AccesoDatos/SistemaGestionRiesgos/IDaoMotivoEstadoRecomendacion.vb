Imports Com.Alvozo.LogicaNegocio


Namespace SistemaGestionRiesgos
    
    ''' <summary>
    ''' Declares persistence for the reasons attached to a recommendation state. Dataset save and
    ''' delete run on a caller-supplied IDataBase. Reads go by reason id, or by reason text within
    ''' one treatment action.
    ''' </summary>
    Public Interface IDaoMotivoEstadoRecomendacion
        ''' <summary>
        ''' Unlike GuardarMotivoEstadoRecomendacion, takes a single row, no IDataBase, and returns
        ''' nothing.
        ''' </summary>
        Sub GuardarSeleccionMotivoEstadoRecomendacion(ByVal fila As DsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacionRow)
        Function GuardarMotivoEstadoRecomendacion(ByVal motivoEstadoRecomendacion As DsMotivoEstadoRecomendacion, ByVal db As IDataBase) As Integer
        Function ConsultarMotivoEstadoRecomendacionPoridMotivoEstadoRecomendacion(ByVal idMotivoEstadoRecomendacion As Integer) As DsMotivoEstadoRecomendacion
        Function ConsultarMotivoEstadoRecomendacionPormotivoAndidAccionTratamiento(ByVal motivo As String, ByVal idAccionTratamiento As Integer) As DsMotivoEstadoRecomendacion
        Sub EliminarMotivoEstadoRecomendacion(ByVal id As Integer, _
                                    ByVal db As IDataBase)
    End Interface

End Namespace
