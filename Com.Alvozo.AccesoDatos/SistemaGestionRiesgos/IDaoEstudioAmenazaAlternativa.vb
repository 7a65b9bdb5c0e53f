' Declares the data-access contract for treatment alternatives linked to a study threat. It covers
' listing, counting, checking, inserting and removing those links, and finding and updating an
' alternative's use in treatment actions. Writes and the existence check take the caller's
' IDataBase, so they can share a handle.
Imports Com.Alvozo.LogicaNegocio
Imports Spring.Data.Core
Namespace SistemaGestionRiesgos
Public Interface IDaoEstudioAmenazaAlternativa

#Region "Consultas"
    Function ConsultarAlternativasTratamientoPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaAlternativa
    Function ContarIdEstudioAmenazaEnEstudioAmenazaAlternativa(ByVal idEstudioAmenaza As Integer) As Integer
    ''' <summary>
    ''' Checks the threat and alternative pair on the caller's db, which lets a caller avoid a
    ''' second InsertarEstudioAmenazaAlternativa for the same pair.
    ''' </summary>
    Function ConsultarExistenciaRelacionEstudioAmenazaAlternativa(ByVal idEstudioAmenaza As Integer, ByVal idAlternativa As Integer, ByVal db As IDataBase)
    Function InsertarEstudioAmenazaAlternativa(ByVal amenaza As DsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativaRow, ByVal db As IDataBase) As Integer
    Sub EliminarRelacionEstudioAmenazaAlternativa(ByVal amenaza As DsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativaRow, ByVal db As IDataBase)
    ''' <summary>
    ''' Reads where a link is used by treatment actions.
    ''' ActualizarEliminacionDeAlternativaTratamientoEnAccionTratamiento then takes the action and
    ''' link identifiers, and both can share the db given to
    ''' EliminarRelacionEstudioAmenazaAlternativa.
    ''' </summary>
    Function ConsultarAlternativaTratamientoEnAccionTratamiento(ByVal idEstudioAmenazaAlternativa As Integer, ByVal db As IDataBase) As DsEstudioAmenazaAlternativa
    Function ActualizarEliminacionDeAlternativaTratamientoEnAccionTratamiento(ByVal idAccionTratamiento As Integer, ByVal idEstudioAmenazaAlternativa As Integer, ByVal db As IDataBase) As Integer

#End Region
End Interface
End Namespace
