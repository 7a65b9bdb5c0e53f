' Declares the category-first consolidado of riesgo residual for one tipo macroproceso. It returns
' DsCategoriaRiesgo per empresa, then DsRiesgoAmenazaEstudio for the processes and amenazas of a
' category. Along the nivel and rango de perdida path it returns DsRangoPeridaPerfil or
' DsRangoPerdidaEstudio. The deeper reads take a filled dataset as input.
Imports Com.Alvozo.LogicaNegocio
Namespace ConsolidadoRiesgoResidual
Public Interface IDaoConsolidadoRRTipoProcesoCategoria
    Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsCategoriaRiesgo
    Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
    Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProcesoAndAmenaza(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
    Function ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorCategoriaAndTipoProceso(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil
    Function ConsultarAmenazasAsociadasACategoriaPorTipoProceso(ByVal idCategoriaRiesgo As Integer, ByVal idTipoMacroproceso As Integer) As DsRiesgoAmenaza
    ''' <summary>
    ''' Keyed by amenaza and tipo macroproceso only, with no category or empresa id.
    ''' </summary>
    Function ConsultarNivelRiesgoPorAmenazaAndTipoProceso(ByVal idAmenaza As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil
    Function ConsultarRangosDePerdidaPorCategoriaAndNivelPorTipoProceso(ByVal datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio
    Function ConsultarDatosDeAmenazaPorCategoriaNivelAndRangoPorTipoProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil

End Interface
End Namespace
