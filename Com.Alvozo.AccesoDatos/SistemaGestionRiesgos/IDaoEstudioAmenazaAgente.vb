' Declares the data-access contract for the agents and segments attached to a study threat. It
' covers listing both, inserting and deleting each kind of link, counting links, and searching
' agents by identifier or description. Agent links use DsEstudioAmenazaAgente and segment links
' use DsEstudioAmenazaSegmento, but both share this interface. Inserts, deletes and the row-based
' existence check take the caller's IDataBase.
Imports Com.Alvozo.LogicaNegocio
Imports Spring.Data.Core

Namespace SistemaGestionRiesgos
Public Interface IDaoEstudioAmenazaAgente

#Region "Consultas"

    Function ConsultarAgentesAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaAgente
    Function ConsultarSegmentosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaSegmento
    Sub EliminarEstudioAmenazaAgente(ByVal id As Integer, ByVal db As IDataBase)
    Function InsertarEstudioAmenazaAgente(ByVal estudioAmenazaAgente As DsEstudioAmenazaAgente.TblEstudioAmenazaAgenteRow, ByVal db As IDataBase) As Integer
    Sub EliminarEstudioAmenazaSegmento(ByVal id As Integer, ByVal db As IDataBase)
    Function InsertarEstudioAmenazaSegmento(ByVal estudioAmenazaSegmento As DsEstudioAmenazaSegmento.TblEstudioAmenazaSegmentoRow, ByVal db As IDataBase) As Integer
    ''' <summary>
    ''' There are two ways to test for an existing agent link. This one takes separate identifiers
    ''' and no db, while ConsultarExistenciaRelacionAmenazaAgente takes a row and runs on the
    ''' caller's db.
    ''' </summary>
    Function ContarEstudioAmenazaAgentePoridEstudioAmenazaAndidAgente(ByVal idEstudioAmenaza As Integer, ByVal idAgente As Integer) As Integer
    ''' <summary>
    ''' Goes from a segment identifier to the agent identifiers, returned in the agent dataset.
    ''' </summary>
    Function ConsultarIdentificadorAgentePorIdSegmento(ByVal idSegmento As Integer) As DsEstudioAmenazaAgente
    Function ContarIdEstudioAmenazaEnEstudioAmenazaAgente(ByVal idEstudioAmenaza As Integer) As Integer
    Function ConsultarExistenciaRelacionAmenazaAgente(ByVal fila As DsEstudioAmenazaAgente.TblEstudioAmenazaAgenteRow, ByVal db As IDataBase) As Integer
    Function ConsultarAgentesAmenazaParaBusquedaPorIdAgente(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idAgente As Integer) As DsEstudioAmenazaAgente
    Function ConsultarAgentesAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal descricpionAgente As String) As DsEstudioAmenazaAgente

#End Region

End Interface
End Namespace
