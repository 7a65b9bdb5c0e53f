' Declares the category-first consolidado of riesgo inherente: categories for an empresa return
' DsCategoriaRiesgo, processes within a category return DsEstudio, and amenazas for an estudio and
' category return DsEstudioAmenaza.
Imports Com.Alvozo.LogicaNegocio
Namespace ConsolidadoRiesgoInherente
Public Interface IDaoConsolidadoRIGeneralCategoria
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(ByVal idEmpresa As Integer) As DsCategoriaRiesgo
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(ByVal idCategoriaRiesgo As Integer) As DsEstudio
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas(ByVal idEstudio As Integer, _
                                                                                 ByVal idCategoriaRiesgo As Integer) As DsEstudioAmenaza

    Function ConsultarAmenazasAsociadasAunaCategoriaPorIdCategoria(ByVal idCategoriaRiesgo As Integer) As DsEstudioAmenaza

End Interface
End Namespace
