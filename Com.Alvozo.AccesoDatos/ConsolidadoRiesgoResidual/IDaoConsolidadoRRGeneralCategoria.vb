' Declares the category-first consolidado of riesgo residual. It returns categories for an empresa
' as DsCategoriaRiesgo, then processes and amenazas within a category as DsRiesgoAmenazaEstudio. A
' perfil path runs from amenaza totals through nivel and rangos de perdida to amenaza details.
Imports Com.Alvozo.LogicaNegocio
Namespace ConsolidadoRiesgoResidual
Public Interface IDaoConsolidadoRRGeneralCategoria

    Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(ByVal idEmpresa As Integer) As DsCategoriaRiesgo
    Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio
    Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProcesoAndAmenaza(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer, _
                                                                                       ByVal idEstudio As Integer) As DsRiesgoAmenazaEstudio
    Function ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorCategoria(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil

    ''' <summary>
    ''' Returns DsRiesgoAmenaza, where the area counterpart returns DsEstudioAmenazaArea.
    ''' </summary>
    Function ConsultarAmenazasAsociadasACategoria(ByVal idCategoriaRiesgo As Integer, ByVal idEmpresa As Integer) As DsRiesgoAmenaza

    ''' <summary>
    ''' Needs idEmpresa as well, unlike ConsultarNivelRiesgoPorAmenazaAndArea in the area variant.
    ''' </summary>
    Function ConsultarNivelRiesgoPorAmenaza(ByVal idAmenaza As Integer, _
                                            ByVal idCategoriaRiesgo As Integer, _
                                            ByVal idEmpresa As Integer) As DsRangoPeridaPerfil

    Function ConsultarRangosDePerdidaPorCategoriaAndNivel(ByVal idEmpresa As Integer, _
                                                          ByVal idCategoriaRiesgo As Integer, _
                                                           ByVal idNivel As Integer) As DsRangoPerdidaEstudio

    ''' <summary>
    ''' Its filter values arrive packed in a DsRangoPeridaPerfil.
    ''' </summary>
    Function ConsultarDatosDeAmenazaPorCategoriaNivelAndRango(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil

 End Interface
End Namespace
