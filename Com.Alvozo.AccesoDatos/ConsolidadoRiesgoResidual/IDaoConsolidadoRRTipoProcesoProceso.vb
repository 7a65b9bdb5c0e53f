' Declares the process-first consolidado of riesgo residual for one tipo macroproceso: estudios as
' DsEstudio, their categories and amenazas as DsRiesgoAmenazaEstudio, and the perfil path from
' totals to nivel, rango de perdida and amenaza details.
Imports Com.Alvozo.LogicaNegocio
Namespace ConsolidadoRiesgoResidual
Public Interface IDaoConsolidadoRRTipoProcesoProceso
    Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsEstudio
    Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
    Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoriaAndAmenaza(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
    Function ConsultarTotalDeAmenazasDeEstudiosPorTipoProcesoAndIdEmpresa(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil
    Function ConsultarTotalAmenazasPorNivelDeUnEstudioPorTipoProceso(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil
    Function ConsultarDatosDeAmenazaPorRangoDePerdidaPorTipoProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
    ''' <summary>
    ''' Unlike the ConsultarTotalAmenazasPorRangoPerdidaDeUnEstudio read in
    ''' IDaoConsolidadoRRProceso, which takes three ids and returns DsRangoPeridaPerfil, this takes
    ''' and returns DsRangoPerdidaEstudio.
    ''' </summary>
    Function ConsultarTotalAmenazasPorRangoPerdidaDeUnEstudioPorTipoProceso(ByVal datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio
End Interface
End Namespace
