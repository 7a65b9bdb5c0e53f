' Declares the process-first consolidado of riesgo residual: processes as DsEstudio, then the
' categories and amenazas of an estudio as DsRiesgoAmenazaEstudio. A perfil path narrows from
' empresa totals to one estudio by nivel, then by rango de perdida with idNivel, then to amenaza
' details, all as DsRangoPeridaPerfil.
Imports Com.Alvozo.LogicaNegocio
Namespace ConsolidadoRiesgoResidual
Public Interface IDaoConsolidadoRRProceso

    Function ConsultarConsolidadoRiesgoResidualGeneralPorProceso(ByVal idEmpresa As Integer) As DsEstudio
    Function ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(ByVal idEmpresa As Integer, ByVal idEstudio As Integer) As DsRiesgoAmenazaEstudio
    Function ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoriaAndAmenaza(ByVal idEmpresa As Integer, _
                                                                                       ByVal idEstudio As Integer, _
                                                                                       ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio
    Function ConsultarTotalDeAmenazasDeUnEStudioPorIdEmpresa(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil
    Function ConsultarTotalAmenazasPorNivelDeUnEstudio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer) As DsRangoPeridaPerfil
    Function ConsultarTotalAmenazasPorRangoPerdidaDeUnEstudio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idNivel As Integer) As DsRangoPeridaPerfil
    ''' <summary>
    ''' This is the only member here that takes its filters as a dataset instead of separate ids.
    ''' </summary>
    Function ConsultarDatosDeAmenazaPorRangoDePerdida(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil

End Interface
End Namespace
