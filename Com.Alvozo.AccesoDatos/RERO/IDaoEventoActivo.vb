' Declares data access for the link between operational risk events and assets, returning
' DsEventoActivo datasets for queries. The per-pair members work on one event-asset link.
' ConsultarExistenciaRelacionEventoActivo returns an Integer a caller can test before calling
' InsertarRelacionEventoActivo or EliminarRelacionEventoActivo. All three take an IDataBase, so
' the check and the write can share one handle. Lookup members take the company id to list
' candidate assets alongside the event.
Imports Com.Alvozo.LogicaNegocio

Namespace RERO
Public Interface IDaoEventoActivo

#Region "CU005 - Identificar los riesgos operativos ocurridos"

#Region "CU005-AC001_Registrar los riesgos operativos ocurridos"

#Region "Registrar un evento de riesgo operativo"

#Region "Asociar los activos relacionados a un evento"
#Region "Asociar amenazas/vulnerabilidades a eventos"
    'CU009-AC001
    'Consultar activos(procesos, productos,partes interesadas) relacionados con un evento de ro
    Function ConsultarActivosRelacionadosConEvento( _
                     ByVal idEventoOperativo As Integer) _
                     As DsEventoActivo
    ''' <summary>
    ''' Takes only the event id, so the removal is scoped by event and not by one asset.
    ''' </summary>
    Sub EliminarActivosRelacionadosAEvento(ByVal idEventoOperativo As Integer, ByVal db As IDataBase)
#End Region
#End Region

#Region "Relacionar activos con evento de ro - Asociar procesos de amenazas o vulnerabilidades"
#Region "Relacionar procesos asociado a la amenaza seleccionada"

    ''' <summary>
    ''' Filters by threat, study and event together, which the per-pair members do not.
    ''' </summary>
    Function ConsultarActivosRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, _
                                                     ByVal idEstudio As Integer, _
                                                     ByVal idEventoOperativo As Integer) As DsEventoActivo

#End Region

#End Region

#Region "Relacionar activos con evento de ro- Configurar procesos ro"
#Region "Relacionar activos con evento de ro"
    ''' <summary>
    ''' Its Integer result lets a caller choose between inserting and deleting a link; it takes the
    ''' same IDataBase as those writes.
    ''' </summary>
    Function ConsultarExistenciaRelacionEventoActivo(ByVal idEventoOperativo As Integer, _
                                                     ByVal idActivo As Integer, _
                                                     ByVal db As IDataBase) As Integer

    Sub EliminarRelacionEventoActivo(ByVal idEventoOperativo As Integer, _
                                    ByVal idActivo As Integer, _
                                    ByVal db As IDataBase)

    ''' <summary>
    ''' No As clause, so it returns Object.
    ''' </summary>
    Function InsertarRelacionEventoActivo(ByVal idEventoOperativo As Integer, _
                                           ByVal idActivo As Integer, _
                                           ByVal db As IDataBase)
#End Region

#End Region

#End Region

#End Region

#Region "Relacionar activos con evento de ro - Asociar activos "

    Function ConsultarDatosActivoPorIdentificadorParaRero(ByVal idEventoOperativo As Integer, _
                                                                  ByVal idActivo As Integer, _
                                                                  ByVal idEmpresa As Integer) As DsEventoActivo


    ''' <summary>
    ''' Searches by description text within the company instead of by asset id as
    ''' ConsultarDatosActivoPorIdentificadorParaRero does; both also take the event id.
    ''' </summary>
    Function ConsultarDatosActivosPorDescripcionParaRero(ByVal idEventoOperativo As Integer, _
                                                                    ByVal idEmpresa As Integer, _
                                                                    ByVal descripcionActivo As String) As DsEventoActivo

    Function ConsultarActivosPorEmpresaYRelacionConEventoRero(ByVal idEventoOperativo As Integer, _
                                                                   ByVal idEmpresa As Integer) As DsEventoActivo

#End Region
#End Region

End Interface
End Namespace
