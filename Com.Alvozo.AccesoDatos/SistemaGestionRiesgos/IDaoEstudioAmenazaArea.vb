' Declares the data-access contract linking study threats to organisational areas. It covers
' listing, inserting, deleting and counting those links, reading inherent-risk and loss-range
' figures per area, and reading and saving PE and RR values for monitoring and for
' control-compliance audits. It also builds area-based report DataSets. Link writes, the
' inherent-risk update and the area count take the caller's IDataBase. The monitoring and audit
' save methods take a whole DsEstudioAmenazaArea without one.
Imports Com.Alvozo.LogicaNegocio
Imports Spring.Data.Core


Namespace SistemaGestionRiesgos
Public Interface IDaoEstudioAmenazaArea

#Region "Consultas"

    Function ConsultarAreasAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEstudio As Integer) As DsEstudioAmenazaArea
    Function InsertarEstudioAmenazaArea(ByVal estudioAmenazaArea As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow, ByVal db As IDataBase) As Integer
    Sub EliminarEstudioAmenazaArea(ByVal id As Integer, ByVal db As IDataBase)
    Function ConsultarRiesgoInherentePorAreaOrganizacional(ByVal idEstudio As Integer) As DsEstudioAmenazaArea
    Function ConsultarDatosArea(ByVal idEstudio As Integer, ByVal idArea As Integer) As DsEstudioAmenazaArea
    Function ConsultarNivelRiesgoInherentePorAreaAndidEmpresa(ByVal idEstudio As Integer, ByVal idArea As Integer) As DsEstudioAmenazaArea
    Function ConsultarIdentificadoresDeEstudioAndAreaOrganizacional(ByVal idEstudioAmenazaArea As Integer) As DsEstudioAmenazaArea
    ''' <summary>
    ''' The only member here returning DsRangoPerdidaAmenazas, with totals per loss range for one
    ''' area and level. The next member lists the threats of one range, and its parameters run in a
    ''' different order: idRango, idNivel, idEstudio, idArea.
    ''' </summary>
    Function ConsultarTotalAmenazasPorRangoPerdidaAndPorArea(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal idNivel As Integer) As DsRangoPerdidaAmenazas
    Function ConsultarAmenazasPorRangoPerdidaAndArea(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idArea As Integer) As DsEstudioAmenazaArea
    Function ActualizarRiesgoInherenteEstudioArea(ByVal fila As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow, ByVal db As IDataBase) As Integer
    ''' <summary>
    ''' Counts by study-threat, and the next counts by study-area. A zero result shows that no link
    ''' uses that key.
    ''' </summary>
    Function ContarIdEstudioAmenazaEnEstudioAmenazaArea(ByVal idEstudioAmenaza As Integer) As Integer
    Function ContarIdEstudioAreaEnEstudioAmenazaArea(ByVal idEstudioArea As Integer) As Integer
    Function ConsultarAmenazasPoridEstudioAreaQuePasanAMonitoreo(ByVal idEstudioArea As Integer) As DsEstudioAmenazaArea
    ''' <summary>
    ''' Monitoring read of one area link, paired with GuardarPEyRRDeMonitoreoDeEstudioAmenazaArea
    ''' for saving. The audit pair below follows the same shape.
    ''' </summary>
    Function ObtenerPEdeEstudioAmenazaArea(ByVal idEstudioAmenazaArea As Integer) As DsEstudioAmenazaArea
    Function ConsultarAmenazasAreadeMonitoreoPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaArea
    Sub GuardarPEyRRDeMonitoreoDeEstudioAmenazaArea(ByVal estudioAmenazaArea As DsEstudioAmenazaArea)
    
    Function ReporteAmenazasRiesgosDependencias(ByVal idEstudio As Integer) As DataSet
    Function ReporteAmenazasDependenciasEscenarios(ByVal idEstudio As Integer) As DataSet
    Function ReporteAmenazasEscenarioDependencia(ByVal idEstudio As Integer) As DataSet
    Function ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual(ByVal idEstudio As Integer) As DataSet
    Function ReporteResumenDeIncumplimientosPorDependenciaMotivoControles(ByVal idEstudio As Integer) As DataSet
    ''' <summary>
    ''' The only report here that needs company, office and monitoring type in addition to the
    ''' study.
    ''' </summary>
    Function ReporteHistoricoMonitoreosPorOficinas(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal IdOficina As Integer, ByVal TipoMonitoreo As Integer) As DataSet
    Function ReporteSeguimientodeAccionesDeMejoramientoPorEstado(ByVal idEstudio As Integer, ByVal idEmpresa As Integer, ByVal idTipoPlan As Integer) As DataSet
    Function ObtenerPEdeEstudioAmenazaAreaParaAuditoriaCumplControles(ByVal idEstudioAmenazaArea As Integer) As DsEstudioAmenazaArea
    Sub GuardarPEyRRDeAuditoriaCumplControlesDeEstudioAmenazaArea(ByVal estudioAmenazaArea As DsEstudioAmenazaArea)
    Function ConsultarAmenazasPorIdEstudioAreaParaAuditoriaCumplControles(ByVal idEstudioArea As Integer) As DsEstudioAmenazaArea

    Function ConsultarAmenazasDeAreaParaAuditoriaCumplControlesPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer)
    Function ReporteResumenDeIncumplimientosPorDependenciaMotivoControlesParaAuditoriaSGR(ByVal idEstudio As Integer) As DataSet
    ''' <summary>
    ''' Counts links matching the row's area through the caller's db. Testing it for zero before
    ''' InsertarEstudioAmenazaArea avoids a duplicate link.
    ''' </summary>
    Function ContarAreaEnEstudioAmenazaArea(ByVal fila As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow, ByVal db As IDataBase) As Integer
#End Region

End Interface
End Namespace
