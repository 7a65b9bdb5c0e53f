' Declares the category-first consolidado of riesgo inherente for one tipo proceso, going from
' DsCategoriaRiesgo per empresa to DsEstudio per category.
Imports Com.Alvozo.LogicaNegocio
Namespace ConsolidadoRiesgoInherente
Public Interface IDaoConsolidadoRITipoProcesoCategoria

    Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria(ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo

    Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso(ByVal idCategoriaRiesgo As Integer, _
                                                                                  ByVal idTipoProceso As Integer) As DsEstudio

    ''' <summary>
    ''' Returns Object rather than the DsEstudioAmenaza of its GeneralCategoria counterpart, so
    ''' callers must cast the result.
    ''' </summary>
    Function ConsultarAmenazasAsociadasAunaCategoriaPorIdCategoria(ByVal idCategoriaRiesgo As Integer, ByVal idtipoproceso As Integer) As Object

End Interface
End Namespace
