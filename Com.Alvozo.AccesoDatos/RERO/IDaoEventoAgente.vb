' Declares data access for the link between operational risk events and risk-generating agents,
' returning DsEventoAgente datasets for queries. Its per-pair members follow the same pattern as
' the asset links. ConsultarExistenciaRelacionEventoAgente returns an Integer a caller can test
' before InsertarRelacionEventoAgente or EliminarRelacionEventoAgente, and each of the three takes
' an IDataBase so they can share a handle. Bulk removal is keyed by event alone.
Imports Com.Alvozo.LogicaNegocio

Namespace RERO
Public Interface IDaoEventoAgente

#Region "CU005 - Identificar los riesgos operativos ocurridos"

#Region "CU005-AC001_Registrar los riesgos operativos ocurridos"

#Region "Registrar un evento de riesgo operativo"

#Region "RERO-Asociar qué generadores están relacionados con el evento"

#Region "Asociar amenazas/vulnerabilidades a eventos"

    'CU009-AC001
    'Consultar los agentes generadores relacionados con un evento de ro

    Function ConsultarAgentesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoAgente
#Region "Asociar amenazas/vulnerabilidades de un análisis a un evento de riesgo"
    ''' <summary>
    ''' Takes only the event id and a handle, so it removes by event rather than by one agent.
    ''' </summary>
    Sub EliminarAgentesRelacionadosAEvento(ByVal idEventoOperativo As Integer, _
                                                  ByVal db As IDataBase)
#End Region
#End Region

#End Region

#Region "Relacionar generadores con evento de ro - Asociar los agentes generadores de amenazas o vulnerabilidades"

    ''' <summary>
    ''' Filters by threat, study and event together.
    ''' </summary>
    Function ConsultarAgentesRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, _
                                                     ByVal idEstudio As Integer, _
                                                     ByVal idEventoOperativo As Integer) As DsEventoAgente


#End Region

#Region "Asociar agentes generadores de riesgo - Consultar agentes generadores en un evento de riesgo operativo"

    ''' <summary>
    ''' Returns an Integer from a lookup on the event-agent pair and runs on the caller's handle,
    ''' like the insert and delete that follow.
    ''' </summary>
    Function ConsultarExistenciaRelacionEventoAgente(ByVal idEventoOperativo As Integer, _
                                                     ByVal idAgente As Integer, _
                                                     ByVal db As IDataBase) As Integer

    Sub EliminarRelacionEventoAgente(ByVal idEventoOperativo As Integer, _
                                    ByVal idAgente As Integer, _
                                    ByVal db As IDataBase)

    ''' <summary>
    ''' No As clause, so under VB rules it returns Object.
    ''' </summary>
    Function InsertarRelacionEventoAgente(ByVal idEventoOperativo As Integer, _
                                           ByVal idAgente As Integer, _
                                           ByVal db As IDataBase)


    Function ConsultarDatosAgentePorIdentificadorParaRero(ByVal idEventoOperativo As Integer, _
                                                                  ByVal idAgente As Integer, _
                                                                  ByVal idEmpresa As Integer) As DsEventoAgente

    ''' <summary>
    ''' Looks up agents by name text within the company, where
    ''' ConsultarDatosAgentePorIdentificadorParaRero uses the agent id; both carry the event id.
    ''' </summary>
    Function ConsultarDatosAgentesPorDescripcionParaRero(ByVal idEventoOperativo As Integer, _
                                                                  ByVal idEmpresa As Integer, _
                                                                  ByVal nombreAgente As String) As DsEventoAgente


    ''' <summary>
    ''' Lists the company's agents, using the event id as well as the company id.
    ''' </summary>
    Function ConsultarAgentesPorEmpresaYRelacionConEventoRero(ByVal idEventoOperativo As Integer, _
                                                                   ByVal idEmpresa As Integer) As DsEventoAgente

#End Region

#End Region

#End Region

#End Region
End Interface
End Namespace
