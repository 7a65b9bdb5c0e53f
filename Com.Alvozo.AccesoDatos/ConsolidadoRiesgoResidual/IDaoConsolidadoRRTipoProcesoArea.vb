' Declares the area-first consolidado of riesgo residual for one tipo macroproceso, with method
' shapes like IDaoConsolidadoRRGeneralArea and idTipoMacroproceso beside or in place of idEmpresa.
' Several members take their filters packed in a DsRiesgoAmenazaEstudio, DsRangoPerdidaEstudio or
' DsRangoPeridaPerfil rather than as separate ids, so callers must fill those columns before the
' call.
Imports Com.Alvozo.LogicaNegocio
Namespace ConsolidadoRiesgoResidual
Public Interface IDaoConsolidadoRRTipoProcesoArea
    Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsAreaOrganizacional
    Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
    Function ConsultarAmenazasDeConsolidadoRRPorAreaAndCategoriaPorTipoProceso(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
    Function ConsultarPeorCasoProteccionExistentePorAmenaza(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer, ByVal idAmenaza As Integer) As DsRiesgoAmenazaEstudio
    Function ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorTipoProcesoArea(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil
    ''' <summary>
    ''' Takes the area and the tipo macroproceso but no idEmpresa.
    ''' </summary>
    Function ConsultarAmenazasAsociadasAAreaPorTipoProceso(ByVal idArea As Integer, ByVal idTipoMacroproceso As Integer) As DsEstudioAmenazaArea
    Function ConsultarNivelRiesgoPorAmenazaAndAreaAndTipoProceso(ByVal idAmenaza As Integer, ByVal idArea As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil
    Function ConsultarRangosDePerdidaPorAreaAndNivelPorTipoProceso(ByVal datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio
    Function ConsultarDatosDeAmenazaPorAreaNivelAndRangoPorTipoProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
End Interface
End Namespace
