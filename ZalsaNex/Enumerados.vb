''' <summary>
''' PlanMejoramientoGeneral.tipoPlan of the plans written with a name (the others write the number).
''' </summary>
Public Enum TipoPlan
    PlanMitigacionRiesgos = 7
End Enum

''' <summary>
''' EstudioAmenaza.valorProteccion: 1 is protection within the acceptable range.
''' </summary>
Public Enum ValorProteccion
    DentroDeLoAceptable = 1
End Enum

''' <summary>
''' Monitoreo.tipoMonitoreo; the monitorings the site records are of type 7 (MonitoreoDeRiesgos).
''' </summary>
Public Enum TipoMontoreo
    PlanDeImplementacion = 7
End Enum

''' <summary>
''' The predefined scenario types (idTipoEscenario 1 to 3), as ListarEscenarios numbers them.
''' </summary>
Public Enum TipoEscenarioPredefinido
    APLICACIONES = 1
    TI = 2
    IT = 3
End Enum

''' <summary>
''' The state of the answering of the BCP compliance guides, as IMonitoreoBcp.ActualizarEstadoResponderGuiaMonitoreo
''' takes it: 2 leaves the step in study, 3 finishes it.
''' </summary>
Public Enum EstadoResponder
    Incompleto = 2
    Completo = 3
End Enum
