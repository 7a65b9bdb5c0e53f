' Declares the area-first consolidado of riesgo residual for an empresa. Reads go from areas as
' DsAreaOrganizacional to the categories and amenazas within an area as DsRiesgoAmenazaEstudio. A
' separate perfil path goes from amenaza totals to nivel, then to rangos de perdida per nivel,
' then to amenaza details, mostly through DsRangoPeridaPerfil. No member takes an IDataBase.
Imports Com.Alvozo.LogicaNegocio
Namespace ConsolidadoRiesgoResidual
Public Interface IDaoConsolidadoRRGeneralArea

    Function ConsultarConsolidadoRiesgoResidualGeneralPorArea(ByVal idEmpresa As Integer) As DsAreaOrganizacional
    Function ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(ByVal idEmpresa As Integer, _
                                                                          ByVal idArea As Integer) As DsRiesgoAmenazaEstudio
    Function ConsultarAmenazasDeConsolidadoRRPorAreaAndCategoria(ByVal idEmpresa As Integer, _
                                                                 ByVal idArea As Integer, _
                                                                 ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio
    ''' <summary>
    ''' Keyed by empresa and amenaza only, without an area.
    ''' </summary>
    Function ConsultarPeorCasoProteccionExistentePorAmenaza(ByVal idEmpresa As Integer, _
                                                            ByVal idAmenaza As Integer) As DsRiesgoAmenazaEstudio
    Function ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorArea(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil

    Function ConsultarAmenazasAsociadasAArea(ByVal idArea As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaArea

    Function ConsultarNivelRiesgoPorAmenazaAndArea(ByVal idAmenaza As Integer, _
                                                   ByVal idArea As Integer) As DsRangoPeridaPerfil
    Function ConsultarRangosDePerdidaPorAreaAndNivel(ByVal idEmpresa As Integer, _
                                                     ByVal idArea As Integer, _
                                                     ByVal idNivel As Integer) As DsRangoPerdidaEstudio

    ''' <summary>
    ''' Takes its filter values packed in a DsRangoPeridaPerfil and returns the same type.
    ''' </summary>
    Function ConsultarDatosDeAmenazaPorAreaNivelAndRango(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil

End Interface
End Namespace
