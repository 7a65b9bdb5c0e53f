' Declares the data-access contract for a company's area types and for linking organizational
' areas to those types. Lookups take only identifiers or a description and return a DsTipoArea or
' DsAreaOrganizacional dataset. Saving a type and setting or removing an area link take an
' IDataBase argument, so a caller can run them on a handle it already holds, next to its other
' writes.
Imports Com.Alvozo.LogicaNegocio

Namespace PlanContinuidadNegocio
Public Interface IDaoTipoDeArea

#Region "CU014 - Definir las áreas organizacionales de la empresa"

#Region "CU014-AC002 - Definir los tipos de áreas organizacionales"

    Function ConsultarTiposDeAreaPorEmpresa(ByVal idEmpresa As Integer) As DsTipoArea

    Function ConsultarTipoAreaPorIdentificador(ByVal idTipoArea As Integer, _
                                               ByVal idEmpresa As Integer) As DsTipoArea

    Function ConsultarTipoAreaPorDescripcion(ByVal descripcionTipoArea As String, ByVal idEmpresa As Integer) As DsTipoArea

    Function ConsultarTipoDeAreaPorId(ByVal idTipoArea As Integer) As DsTipoArea


    Function ConsultarTipoAreaPorNombreAndIdEmpresaParaGuardarTipoArea(ByVal idEmpresa As Integer, _
                                                                    ByVal descripcionTipoArea As String) As Com.Alvozo.LogicaNegocio.DsTipoArea


    ''' <summary>
    ''' Takes the whole DsTipoArea dataset plus the handle and returns an Integer to the caller.
    ''' </summary>
    Function GuardarTipoArea(ByVal tipoArea As DsTipoArea, ByVal db As IDataBase) As Integer
#End Region

#Region "CU014-AC003 - Definir la relación de áreas con los tipos de áreas"

    Function ConsultarAreasAsociadasATipoArea(ByVal idTipoArea As Integer) As DsAreaOrganizacional

    ''' <summary>
    ''' Keyed by area alone, with no type id, while EstablecerRelacionTipoAreaArea names both the
    ''' area and the type.
    ''' </summary>
    Sub EliminarRelacionTipoAreaArea(ByVal idArea As Integer, ByVal db As IDataBase)

    Function ConsultarAreasDeEmpresaSinAsociarATipoArea(ByVal idEmpresa As Integer, _
                                                        ByVal idTipoArea As Integer) As DsAreaOrganizacional

    Sub EstablecerRelacionTipoAreaArea(ByVal idArea As Integer, ByVal idTipoArea As Integer, ByVal db As IDataBase)


#End Region

#End Region

#Region "Reportes"
    Function ReporteRelacionesTipoAreaArea(ByVal IdEmpresa As Integer) As DsTipoArea
#End Region

End Interface
End Namespace
