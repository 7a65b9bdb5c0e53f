' Defines lookups of a company's inherent-risk levels by probability and impact, by description or
' by level value, and updates to them. It also defines reports of threats with their inherent-risk
' values and levels, filtered by study, category, area and process type. The report members return
' DsEstudioAmenaza.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoRiesgoInherente
        'Consulta el riesgo inherente por identificador de empresa.
        Function ConsultarRiesgoInherenteporidEmpresa(ByVal idEmpresa As Integer) As DsRiesgoInherente
        ''' <summary>
        ''' The name lists impact first, but the parameters take probability second and impact
        ''' third.
        ''' </summary>
        Function ConsultarRiesgoInherentePorValorImpactoAndValorProbabilidad(ByVal idEmpresa As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsRiesgoInherente
        ''' <summary>
        ''' Declared without an As clause, so it returns Object.
        ''' </summary>
        Function ActualizarRiesgoInherente(ByVal fila As DsRiesgoInherente.TblRiesgoInherenteRow, ByVal db As IDataBase)
        Function ConsultarRiesgoInherentePordescripcionRiesgoInherenteAndidEmpresa(ByVal idEmpresa As Integer _
                                                                                   , ByVal descripcion As String) As DsRiesgoInherente

        ''' <summary>
        ''' Uses probability and impact ids rather than values, and takes no company.
        ''' </summary>
        Function ObtenerRiesgoInherentePorIdProbabilidadAndIdImpacto(ByVal idProbabilidad As Integer _
                                                                     , ByVal idImpacto As Integer) As DsRiesgoInherente

        Function ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(ByVal valorRiesgoInherente As Integer _
                                                                     , ByVal idEmpresa As Integer) As DsRiesgoInherente


        ''' <summary>
        ''' This member and the area variant below take a threat and a category, and the variant
        ''' adds an area.
        ''' </summary>
        Function ConsultarValoresDeRIDeAmenazaAsociadaAUnaCategoriaEnEmpresa(ByVal idAmenaza As Integer, ByVal idCategoria As Integer) As DsEstudioAmenaza

        ''' <summary>
        ''' The members from here on filter threats by a risk-level id, together with a study,
        ''' category or area. The TipoProceso variants add a process type.
        ''' </summary>
        Function ConsultarAmenazasConNivelDeRiesgoPorIdEstudio(ByVal idEstudio As Integer, ByVal idNivelRiesgo As Integer) As DsEstudioAmenaza

        Function ConsultarValoresDeRIDeAmenazaAsociadaAUnaCategoriaYUnAreaEnEmpresa(ByVal idAmenaza As Integer, ByVal idCategoria As Integer, ByVal idArea As Integer) As DsEstudioAmenaza

        Function ConsultarAmenazasConNivelDeRiesgoPorIdCategoria(ByVal idCategoriaRiesgo As Integer, ByVal idNivelRiesgo As Integer) As DsEstudioAmenaza

        Function ConsultarAmenazasConNivelDeRiesgoPorIdCategoriaYTipoProceso(ByVal idCategoriaRiesgo As Integer, ByVal idNivelRiesgo As Integer, ByVal idTipoProceso As Integer) As DsEstudioAmenaza

        Function ConsultarAmenazasConNivelDeRiesgoPorIdArea(ByVal idArea As Integer, ByVal idNivelriesgo As Integer) As DsEstudioAmenaza

        Function ConsultarAmenazasConNivelDeRiesgoPorIdAreaYTipoProceso(ByVal idArea As Integer, ByVal idNivelriesgo As Integer, ByVal idTipoProceso As Integer) As DsEstudioAmenaza
    End Interface
End Namespace
