' Declares data access for linking threats to operational risk events: queries by study, category,
' company, description or event, plus saving and removing a link. Each query returns a
' DsAnalisisEventoOperativo dataset, and the save takes a whole dataset rather than separate ids.
' Both writes take an IDataBase handle so they can run alongside the caller's other steps.
Imports Com.Alvozo.LogicaNegocio

Namespace RERO
Public Interface IDaoAmenazaEvento

    Function ConsultarAmenazasQueSeEncuentranRelacionadasConUnEstudio(ByVal idEstudio As Integer, _
                                                         ByVal idCategoriaRiesgo As Integer, _
                                                         ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo

    'Relacionar una amenaza con un evento de ro
    Sub GuardarRelacionAmenazaEvento( _
                    ByVal amenaza As DsAnalisisEventoOperativo, ByVal db As IDataBase)

    Function ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo

    'Consultar el identificador de la empresa, a través del análisis de rero configurado
    Function ConsultarIdentificadorEmpresaPorIdEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo

    Function ConsultarAmenazasMaterializadasPorCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer, ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo

    Function ConsultarAmenazasPorDescripcionyRelacionConCategoriaRiesgo(ByVal descripcionAmenaza As String, _
                                                                        ByVal idCategoriaRiesgo As Integer, _
                                                                        ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo

    ''' <summary>
    ''' Takes only the event id and no threat id, so the removal is scoped by event rather than by a
    ''' single threat-event pair.
    ''' </summary>
    Sub EliminarRelacionAmenazaEvento(ByVal idEventoOperativo As Integer, _
                                      ByVal db As IDataBase)


End Interface
End Namespace
