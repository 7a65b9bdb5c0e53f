' Declares reads for the consolidado of riesgo inherente by area, narrowing step by step. It goes
' from areas of an empresa as DsAreaOrganizacional, to categories within an area and empresa as
' DsCategoriaRiesgo, to amenazas for a category and area as DsEstudioAmenaza.
Imports Com.Alvozo.LogicaNegocio
Namespace ConsolidadoRiesgoInherente
Public Interface IDaoConsolidadoRIGeneralArea
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(ByVal idEmpresa As Integer) As DsAreaOrganizacional
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(ByVal idArea As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas(ByVal idCategoria As Integer, _
                                                                                    ByVal idArea As Integer) As DsEstudioAmenaza

    ''' <summary>
    ''' Takes only idArea and skips the category level.
    ''' </summary>
    Function ConsultarAmenazasAsociadasAunAreaPorIdArea(ByVal idArea As Integer) As DsEstudioAmenaza

End Interface
End Namespace
