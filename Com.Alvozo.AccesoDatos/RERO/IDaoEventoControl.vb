' Declares data access for links between operational risk events and controls, returning
' DsEventoControl datasets for queries. Per-pair check, insert and delete take an IDataBase so
' they can share the caller's handle. Lookups go by event, by threat, by control id or by
' description within a company. Bulk removal is keyed by event, and compliance updates arrive as a
' whole dataset.
Imports Com.Alvozo.LogicaNegocio


Namespace RERO
Public Interface IDaoEventoControl


#Region "RERO"

    'Consultar controles relacionados con un evento de ro
    Function ConsultarDatosDeControlesRelacionadosConEvento( _
                     ByVal idEventoOperativo As Integer) _
                     As DsEventoControl

#Region "Asociar amenazas/vulnerabilidades de un análisis a un evento de riesgo"
    ''' <summary>
    ''' Filters by threat, study and event together.
    ''' </summary>
    Function ConsultarControlesRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, _
                                                     ByVal idEstudio As Integer, _
                                                     ByVal idEventoOperativo As Integer) As DsEventoControl


#End Region

#Region "Asociar controles - Consultar controles asociados a un evento ro"

    ''' <summary>
    ''' No As clause, so it returns Object, where the matching checks for assets, agents and
    ''' positions return Integer.
    ''' </summary>
    Function ConsultarExistenciaRelacionEventoControl(ByVal idEventoOperativo As Integer, _
                                                      ByVal idControl As Integer, _
                                                      ByVal db As IDataBase)

    ''' <summary>
    ''' Also has no As clause and returns Object.
    ''' </summary>
    Function InsertarRelacionEventoControl(ByVal idEventoOperativo As Integer, _
                                              ByVal idControl As Integer, _
                                              ByVal db As IDataBase)

    Sub EliminarRelacionEventoControl(ByVal idEventoOperativo As Integer, _
                                    ByVal idControl As Integer, _
                                    ByVal db As IDataBase)

    'Consultar los controles segun la amenaza relacionada al evento
    Function ConsultarControlesSegunRelacionConAmenaza(ByVal idEventoOperativo As Integer, _
                                                       ByVal idAmenaza As Integer) As DsEventoControl


    'Consultare datos de control segun identificador en ro
    Function ConsultarControlesParaReroSegunIdentificador(ByVal idEventoOperativo As Integer, _
                                                          ByVal idControl As Integer, _
                                                          ByVal idEmpresa As Integer) As DsEventoControl

    ''' <summary>
    ''' Searches by description text within the company, where
    ''' ConsultarControlesParaReroSegunIdentificador uses the control id; both carry the event id.
    ''' </summary>
    Function ConsultarControlesParaReroSegunDescripcion(ByVal idEventoOperativo As Integer, _
                                                        ByVal idEmpresa As Integer, _
                                                        ByVal descripcionControl As String) As DsEventoControl


    'Consultar los controles segun el analisis
    Sub EliminarControlesRelacionadosAEvento(ByVal idEventoOperativo As Integer, _
                                           ByVal db As IDataBase)

    ''' <summary>
    ''' Takes a DsEventoControl rather than ids, so the compliance values reach the store as dataset
    ''' rows, on the caller's handle.
    ''' </summary>
    Sub ActulizarCumplimientoDeControlesEnEvento(ByVal controles As DsEventoControl, _
                                             ByVal db As IDataBase)


#End Region

#End Region

End Interface
End Namespace
