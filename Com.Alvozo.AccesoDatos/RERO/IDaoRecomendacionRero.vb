' Declares access for an event's recommendations: reading them by event and saving a
' recommendation dataset on a caller's handle.
Imports Com.Alvozo.LogicaNegocio


Namespace RERO
Public Interface IDaoRecomendacionRero

#Region "CU005 - Identificar los riesgos operativos ocurridos"
#Region "CU005-AC001_Registrar los riesgos operativos ocurridos"
#Region "Registrar un evento de riesgo operativo"
    Function ConsultarRecomendacionesPorIdEventoOperativo(ByVal idEventoOperativo As Integer) As DsEventoOperativo

    Function GuardarRecomendacion(ByVal recomendacion As DsEventoOperativo, _
                                  ByVal db As IDataBase)

    ''' <summary>
    ''' Keyed by event only, and the name covers both third-party involvement and recommendations.
    ''' </summary>
    Sub EliminarIntervencionTercerosAndRecomendaciones(ByVal idEventoOperativo As Integer, _
                                                       ByVal db As IDataBase)

#End Region
#End Region
#End Region

End Interface

End Namespace
