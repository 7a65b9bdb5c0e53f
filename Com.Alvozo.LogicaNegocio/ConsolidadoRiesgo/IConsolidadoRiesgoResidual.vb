' Declares queries for a company's consolidated residual-risk reports, grouped three ways: by
' process study, by risk category and by organisational area. Each grouping drills down in steps.
' A top list returns the grouping's own dataset, a second level is filtered by one chosen row, and
' a third by two; both deeper levels return DsRiesgoAmenazaEstudio. Threat-by-level and
' loss-range-by-level queries sit alongside them. The second region repeats all three groupings
' restricted to one macroprocess type, and past the top level its methods take their filters
' inside a dataset instead of separate integers.
Imports System.Data.SqlClient
Imports Com.Alvozo.Datos

Namespace ConsolidadoRiesgo

    Public Interface IConsolidadoRiesgoResidual


#Region "RIESGO INHERENTE"

#Region "PROCESOS"
        ''' <summary>
        ''' Drill-down order: the study list here, then categories within a study, then threats
        ''' within a study and category.
        ''' </summary>
        Function ConsultarConsolidadoRiesgoResidualGeneralPorProceso(ByVal idEmpresa As Integer) As DsEstudio
        Function ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(ByVal idEmpresa As Integer, idEstudio As Integer) As DsRiesgoAmenazaEstudio
        Function ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoriaAndAmenaza(ByVal idEmpresa As Integer, idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio
        Function ConsultarAmenazasPorNivelRRProceso(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil
        ''' <summary>
        ''' Loss ranges for one level need the study id and the level id together; the following
        ''' member instead takes its filters in a DsRangoPeridaPerfil dataset.
        ''' </summary>
        Function ConsultarRangosDePerdidaPorNivelRRProceso(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio
        Function ConsultarAmenazasRangosDePerdidaPorNivelRRProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
#End Region

#Region "CATEGORÍAS"
        Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(ByVal idEmpresa As Integer) As DsCategoriaRiesgo
        Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso(ByVal idEmpresa As Integer, idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio
        ''' <summary>
        ''' Takes the category id, then the study id, the reverse of the process grouping's third
        ''' level; both are Integer, so a swapped call still compiles.
        ''' </summary>
        Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProcesoAndAmenaza(ByVal idEmpresa As Integer, idCategoriaRiesgo As Integer, idEstudio As Integer) As DsRiesgoAmenazaEstudio
        Function ConsultarAmenazasPorNivelRRCategoria(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil
        ''' <summary>
        ''' Same shape as the process version, with the category id in place of the study id.
        ''' </summary>
        Function ConsultarRangosDePerdidaPorNivelRRCategoria(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio
        Function ConsultarAmenazasRangosDePerdidaPorNivelRRCategoria(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
#End Region

#Region "AREAS ORGANIZACIONALES"
        Function ConsultarConsolidadoRiesgoResidualGeneralPorArea(ByVal idEmpresa As Integer) As DsAreaOrganizacional
        ''' <summary>
        ''' The area drill-down mirrors the process one, with an area id where the study id would
        ''' be.
        ''' </summary>
        Function ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(ByVal idEmpresa As Integer, idArea As Integer) As DsRiesgoAmenazaEstudio
        Function ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoriaAndAmenaza(ByVal idEmpresa As Integer, ByVal idArea As Integer, idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio
        Function ConsultarAmenazasPorNivelRRArea(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil
        Function ConsultarRangosDePerdidaPorNivelRRArea(ByVal idEmpresa As Integer, ByVal idArea As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio
        Function ConsultarAmenazasRangosDePerdidaPorNivelRRArea(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
#End Region

#End Region

#Region "POR TIPO DE PROCESO"
#Region "POR PROCESO"
        ''' <summary>
        ''' Adds the macroprocess-type id to the top-level study list; the next levels take a
        ''' DsRiesgoAmenazaEstudio that carries their filters.
        ''' </summary>
        Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(ByVal idEmpresa As Integer, idTipoMacroproceso As Integer) As DsEstudio
        Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
        Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoriaAndAmenaza(datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
        Function ConsultarAmenazasPorNivelRRPorTipoProcesoProceso(ByVal idEmpresa As Integer, idTipoMacroproceso As Integer) As DsRangoPeridaPerfil
        ''' <summary>
        ''' Takes a DsRangoPerdidaEstudio as input, the same dataset type it returns, in place of
        ''' the separate study and level ids used by the ungrouped version.
        ''' </summary>
        Function ConsultarRangosDePerdidaPorNivelRRPorTipoProcesoProceso(datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio
        Function ConsultarAmenazasRangosDePerdidaPorNivelRRTipoProcesoProceso(datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
#End Region

#Region "CATEGORIAS"
        ''' <summary>
        ''' Category list restricted to one macroprocess type; the deeper levels again pass their
        ''' filters in datasets.
        ''' </summary>
        Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(ByVal idEmpresa As Integer, idTipoMacroproceso As Integer) As DsCategoriaRiesgo
        Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso(datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
        Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProcesoAndAmenaza(datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
        Function ConsultarAmenazasPorNivelRRCategoriaPorTipoProceso(ByVal idEmpresa As Integer, idTipoMacroproceso As Integer) As DsRangoPeridaPerfil
        Function ConsultarRangosDePerdidaPorNivelRRCategoriaPorTipoProceso(datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio
        Function ConsultarAmenazasRangosDePerdidaPorNivelRRCategoriaPorTipoProceso(datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
#End Region

#Region "AREAS ORGANIZACIONALES"
        ''' <summary>
        ''' Area list restricted to one macroprocess type, with dataset-carried filters below it as
        ''' in the other groupings.
        ''' </summary>
        Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(ByVal idEmpresa As Integer, idTipoMacroproceso As Integer) As DsAreaOrganizacional
        Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
        Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoriaAndAmenaza(datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
        Function ConsultarAmenazasPorNivelRRPorTipoProcesoArea(ByVal idEmpresa As Integer, idTipoMacroproceso As Integer) As DsRangoPeridaPerfil
        Function ConsultarRangosDePerdidaPorNivelRRAreaPorTipoProceso(datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio
        Function ConsultarAmenazasRangosDePerdidaPorNivelRRAreaPorTipoProceso(datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
#End Region

#End Region

    End Interface
End Namespace
