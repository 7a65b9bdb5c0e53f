' Declares data access for links between operational risk events and vulnerabilities, returning
' DsEventoVulnerabilidad datasets for queries. Per-pair check, insert and delete each take an
' IDataBase so they can run on one caller-held handle. Lookups go by event, by threat and study,
' by vulnerability id or by description within a company. Bulk removal is keyed by event alone.
Imports Com.Alvozo.LogicaNegocio
Namespace RERO
Public Interface IDaoEventoVulnerabilidad
   
#Region "CU007 - Cuantificar otras pérdidas"

#Region "CU007 - AC001 - Asociar amenazas/vulnerabilidades a eventos"

#Region "Consultar vulnerabilidades relacionadas con un evento de ro"

    Function ConsultarVulnerabilidadesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoVulnerabilidad

#Region "Asociar amenazas/vulnerabilidades de un análisis a un evento de riesgo"

    ''' <summary>
    ''' Filters by threat, study and event together.
    ''' </summary>
    Function ConsultarVulnerabilidadesRelacionadasConAmenaza(ByVal idAmenaza As Integer, _
                                                     ByVal idEstudio As Integer, _
                                                     ByVal idEventoOperativo As Integer) As DsEventoVulnerabilidad


#End Region

#Region "Asociar vulnerabilidad- Consultar vulnerabilidades en un evento de riesgo operativo"

    Function ConsultarDatosVulnerabilidadPorIdentificadorParaRero(ByVal idEventoOperativo As Integer, _
                                                                  ByVal idVulnerabilidad As Integer, _
                                                                  ByVal idEmpresa As Integer) As DsEventoVulnerabilidad

    ''' <summary>
    ''' Searches by description text within the company, where the sibling uses the vulnerability
    ''' id; both carry the event id.
    ''' </summary>
    Function ConsultarDatosVulnerabilidadPorDescripcionParaRero(ByVal idEventoOperativo As Integer, _
                                                                  ByVal idEmpresa As Integer, _
                                                                  ByVal descripcionVulnerabilidad As String) As DsEventoVulnerabilidad

    ''' <summary>
    ''' No As clause, so it returns Object, unlike the Integer checks for assets and agents.
    ''' </summary>
    Function ConsultarExistenciaRelacionEventoVulnerabilidad(ByVal idEventoOperativo As Integer, _
                                                         ByVal idVulnerabilidad As Integer, _
                                                         ByVal db As IDataBase)

    ''' <summary>
    ''' No As clause, so it returns Object as well.
    ''' </summary>
    Function InsertarRelacionEventoVulnerabilidad(ByVal idEventoOperativo As Integer, _
                                              ByVal idVulnerabilidad As Integer, _
                                              ByVal db As IDataBase)

    Sub EliminarRelacionEventoVulnerabilidad(ByVal idEventoOperativo As Integer, _
                                    ByVal idVulnerabilidad As Integer, _
                                    ByVal db As IDataBase)

    ''' <summary>
    ''' Takes only the event id, so removal is scoped by event rather than by one vulnerability.
    ''' </summary>
    Sub EliminarVulnerabilidadesRelacionadasAEvento(ByVal idEventoOperativo As Integer, _
                                                ByVal db As IDataBase)

#End Region

#End Region

#End Region

#End Region

End Interface
End Namespace
