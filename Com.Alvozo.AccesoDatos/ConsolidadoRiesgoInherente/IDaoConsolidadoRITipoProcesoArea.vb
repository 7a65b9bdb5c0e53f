' Declares the area-first consolidado of riesgo inherente for one tipo proceso. Every member takes
' idTipoProceso alongside the ids of its level and returns, in turn, DsAreaOrganizacional,
' DsCategoriaRiesgo and then DsEstudioAmenaza.
Imports Com.Alvozo.LogicaNegocio
Namespace ConsolidadoRiesgoInherente
Public Interface IDaoConsolidadoRITipoProcesoArea
    Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsAreaOrganizacional
    ''' <summary>
    ''' Unlike the GeneralArea counterpart, this takes idEmpresa last, after idArea and
    ''' idTipoProceso.
    ''' </summary>
    Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria(ByVal idArea As Integer, _
                                                                               ByVal idTipoProceso As Integer, _
                                                                               ByVal idEmpresa As Integer) As DsCategoriaRiesgo


    ''' <summary>
    ''' Takes no idEmpresa, only the category, area and tipo proceso ids.
    ''' </summary>
    Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoriaYAmenazas(ByVal idCategoria As Integer, _
                                                                                        ByVal idArea As Integer, _
                                                                                        ByVal idTipoProceso As Integer) As DsEstudioAmenaza

    Function ConsultarAmenazasAsociadasAunAreaPorIdAreaYPorIdTipoProceso(ByVal idArea As Integer, ByVal idTipoProceso As Integer) As DsEstudioAmenaza

End Interface
End Namespace
