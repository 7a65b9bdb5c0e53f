' Declares storage for security incidents linked to a study threat. Saving returns an Integer and,
' like deleting, runs on a caller-supplied IDataBase. Reads take an incident id, a study threat
' id, or a description together with a study threat id.
Imports Com.Alvozo.LogicaNegocio


Namespace SistemaGestionRiesgos

    Public Interface IDaoIncidenteSeguridad
        Function GuardarIncidenteSeguridad(ByVal incidenteSeguridad As DsIncidenteSeguridad, _
                                           ByVal db As IDataBase) As Integer
        Function ConsultarIncidenteSeguridadPoridIncidenteSeguridad(ByVal idIncidenteSeguridad As Integer) As DsIncidenteSeguridad
        Function ConsultarIncidenteSeguridadPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsIncidenteSeguridad
        Function ConsultarIncidenteSeguridadPordescripcionIncidenteAndidEstudioAmenaza(ByVal descripcionIncidente As String, ByVal idEstudioAmenaza As Integer) As DsIncidenteSeguridad
        Sub EliminarIncidenteSeguridad(ByVal id As Integer, _
                                    ByVal db As IDataBase)
    End Interface

End Namespace
