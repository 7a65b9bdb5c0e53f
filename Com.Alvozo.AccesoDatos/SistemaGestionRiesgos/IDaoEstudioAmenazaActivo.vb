' Declares the data-access contract linking study threats to the assets they affect. It covers
' listing, inserting, deleting and counting those links, and searching them by asset identifier or
' by description. Inserts, deletes and the pair count take the caller's IDataBase. Listing and
' searching take the study-threat and company identifiers.
Imports Com.Alvozo.LogicaNegocio
Imports Spring.Data.Core

Namespace SistemaGestionRiesgos
Public Interface IDaoEstudioAmenazaActivo

#Region "Metodos"

    Function ConsultarActivosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaActivo
    Function InsertarEstudioAmenazaActivo(ByVal estudioAmenazaActivo As DsEstudioAmenazaActivo.TblEstudioAmenazaActivoRow, ByVal db As IDataBase) As Integer
    Sub EliminarEstudioAmenazaActivo(ByVal id As Integer, ByVal db As IDataBase)
    Function ContarIdEstudioAmenazaEnEstudioAmenazaActivo(ByVal idEstudioAmenaza As Integer) As Integer
    Function ConsultarTotalActivosAfectadosPorUnaAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaActivo
    ''' <summary>
    ''' Counts existing links for the row's threat and asset through the caller's db. Testing it for
    ''' zero before InsertarEstudioAmenazaActivo avoids inserting the same link twice.
    ''' </summary>
    Function ContarEstudioAmenazaActivoPorIdEstudioAmenazaAndIdActivo(ByVal fila As DsEstudioAmenazaActivo.TblEstudioAmenazaActivoRow, ByVal db As IDataBase) As Integer
    Function ConsultarActivoAmenazaParaBusquedaPorIdActivo(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idActivo As Integer) As DsEstudioAmenazaActivo
    Function ConsultarActivosAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal descripcionActivo As String) As DsEstudioAmenazaActivo

#End Region
End Interface
End Namespace
