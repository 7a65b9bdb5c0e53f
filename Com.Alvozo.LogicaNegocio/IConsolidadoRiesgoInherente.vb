''' <summary>
''' Read-only queries behind the inherent-risk consolidated and profile reports, each returning a
''' typed data set. The consolidated queries form drill-down chains: by process, then category, then
''' threats; by category, then process, then threats; by area, then category, then threats; and the
''' same chains narrowed by process type. Each deeper query takes ids taken from a row at the level
''' above, such as idEstudio and then idEstudio with idCategoriaRiesgo. Profile queries return
''' loss-range profiles, followed by loss ranges per level and threats per range and level.
''' Parameter order is not uniform: the process-type consolidated queries take idTipoProceso before
''' idEmpresa, while the profile queries take idEmpresa first.
''' </summary>
Public Interface IConsolidadoRiesgoInherente


    'Servicios para el reporte de Consolidado de Riesgo Inherente General

    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(ByVal idEmpresa As Integer) As DsEstudio
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(ByVal idEstudio As Integer) As DsCategoriaRiesgo
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza

    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(ByVal idEmpresa As Integer) As DsCategoriaRiesgo
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(ByVal idCategoriaRiesgo As Integer) As DsEstudio
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As DsEstudioAmenaza

    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(ByVal idEmpresa As Integer) As DsAreaOrganizacional
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(ByVal idArea As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas(ByVal idCategoria As Integer, ByVal idArea As Integer) As DsEstudioAmenaza


    'Servicios para el reporte de Consolidado de Riesgo Inherente Por Tipo Proceso

    Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsEstudio
    Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria(ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
    Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso(ByVal idCategoriaRiesgo As Integer, ByVal idTipoProceso As Integer) As DsEstudio

    Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsAreaOrganizacional
    Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria(ByVal idArea As Integer, ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
    Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoriaYAmenazas(ByVal idCategoria As Integer, ByVal idArea As Integer, ByVal idTipoProceso As Integer) As DsEstudioAmenaza


    'Servicios para el reporte de Perfil de Riesgo Inherente General y Por Tipo Proceso

    Function ConsultarPerfilDeRiesgoInherenteGeneralPorProceso(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil
    Function ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorProceso(ByVal idEmpresa As Integer, ByVal idTipoProceso As Integer) As DsRangoPeridaPerfil
    Function ConsultarPerfilDeRiesgoInherenteGeneralPorCategoria(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil
    Function ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorCategoria(ByVal idEmpresa As Integer, ByVal idTipoProceso As Integer) As DsRangoPeridaPerfil
    Function ConsultarPerfilDeRiesgoInherenteGeneralPorArea(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil
    Function ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorArea(ByVal idEmpresa As Integer, ByVal idTipoProceso As Integer) As DsRangoPeridaPerfil


    'Servicios para traer los RangosDeperdidas asociados a un NivelRiesgoInherenteProceso en el Sub-Proceso de la GUI (ver Perfil Inherente General)

    Function ConsultarRangosDePerdidaPorNivelRiesgoInherenteProceso(ByVal idEstudio As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio
    Function ConsultarRangosDePerdidaPorNivelRiesgoInherenteCategoria(ByVal idCategoria As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio
    Function ConsultarRangosDePerdidaPorNivelRiesgoInherenteArea(ByVal idArea As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio

    'Servicios para traer los RangosDeperdidas asociados a un NivelRiesgoInherenteProceso en el Sub-Proceso de la GUI (ver Perfil Inherente de Tipo de Proceso )

    Function ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteCategoria(ByVal idCategoria As Integer, ByVal idNivel As Integer, ByVal idtipoProceso As Integer) As DsRangoPerdidaEstudio
    Function ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteArea(ByVal idArea As Integer, ByVal idNivel As Integer, ByVal idTipoProceso As Integer) As DsRangoPerdidaEstudio

    'servicios consultar amenazas por Rangos de perdida y nivel escenario y proceso

    Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYProceso(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer) As DsEstudioAmenaza
    Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYCategoria(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idCategoria As Integer) As DsEstudioAmenaza
    Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYArea(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idArea As Integer) As DsEstudioAmenaza
    Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYCategoriaYTipoProceso(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idCategoria As Integer, ByVal idTipoProceso As Integer) As DsEstudioAmenaza

    ' servicio para traer las amenazas asociadas al proceso
    Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYAreaYTipoProceso(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idArea As Integer, ByVal idTipoProceso As Integer) As DsEstudioAmenaza

End Interface
