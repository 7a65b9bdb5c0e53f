' Declares the data-access contract for a study's areas. It covers creating and deleting area
' records, listing them by study, finding the threats in an area, and recording PE and RR values
' per area for monitoring and for control-compliance audits. Most reads take only ids. The
' monitoring-snapshot lookups, the PE and RR insert and update, and the print-selection update
' receive the caller's IDataBase, so a check followed by a write can run on one db object.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
    Public Interface IDaoEstudioArea

        Sub EliminarEstudioArea(ByVal id As Integer, ByVal db As IDataBase)

        Function InsertarEstudioArea(ByVal estudioArea As DsEstudioArea.TblEstudioAreaRow, ByVal db As IDataBase) As Integer

        Function ConsultarAreasPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioArea

        Function ConsultarAreasPrEstudioSegunAmenazasSel(ByVal idEstudio As Integer) As DsEstudioArea

        Function ConsultarAreasPorEstudioConAmenazasQueTienenControles(ByVal idEstudio As Integer) As DsEstudioArea

        Function ConsultarAmenazasPorIdEstudioArea(ByVal idEstudioArea As Integer) As DsEstudioAmenaza

        ''' <summary>
        ''' Narrows ConsultarAmenazasPorIdEstudioArea to one probability and impact pair, passed in
        ''' that order as plain Integers. IDaoEstudioEscenario declares the same shape keyed by
        ''' idEstudioEscenario.
        ''' </summary>
        Function ConsultarAmenazasPorIdEstudioAreaAndValorProbabilidadAndValorImpacto(ByVal idEstudioArea As Integer, _
                                                                                      ByVal valorProbabilidad As Integer, _
                                                                                      ByVal valorImpacto As Integer) As DsEstudioAmenaza

        Function ConsultarEstudioAreaPorIdEstudioArea(ByVal idEstudioArea As Integer) As DsEstudioArea

        Function ObtenerPEdeEstudioArea(ByVal idEstudioArea As Integer) As DsEstudioArea

        ''' <summary>
        ''' Takes the whole DsEstudioArea and no IDataBase.
        ''' GuardarPEyRRDeAuditoriaCumplControlParaArea below follows the same pattern for audits.
        ''' </summary>
        Sub GuardarPEyRRDeMonitoreoDeArea(ByVal estudioArea As DsEstudioArea)

        ''' <summary>
        ''' Keyed by four Integers in the order idEmpresa, idEstudio, idEstudioArea, tipoMonitoreo.
        ''' The scenario version in IDaoEstudioEscenario uses the same order, while the office
        ''' version takes only idOficina and tipoMonitoreo.
        ''' </summary>
        Function ConsultarHistoricoPorIdEstudioArea(ByVal idEmpresa As Integer, _
                                                    ByVal idEstudio As Integer, _
                                                    ByVal idEstudioArea As Integer, _
                                                    ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo

        Function ConsultarAreasDeEstudioParaActualizarVAloresMonitoreoEnEStudioAreaMonitoreo(ByVal idEstudio As Integer, _
                                                                                             ByVal db As IDataBase) As DsEstudioArea

        ''' <summary>
        ''' Reads an area's data for one monitoring on the caller's db. The insert and update below
        ''' take the same TblEstudioAreaRow type and the same db, so all three can run on one db
        ''' object.
        ''' </summary>
        Function ConsultarAreaEnEstudioAreaMonitoreo(ByVal idEstudioArea As Integer, _
                                                     ByVal idMonitoreo As Integer, _
                                                     ByVal db As IDataBase) As DsEstudioArea

        Function InsertarDatosDePeYRrPorMonitoreoAndArea(ByVal datosArea As DsEstudioArea.TblEstudioAreaRow, _
                                                         ByVal db As IDataBase)

        Function ActualizarDatosDePeYRrPorMonitoreoAndArea(ByVal datosArea As DsEstudioArea.TblEstudioAreaRow, _
                                                           ByVal db As IDataBase)

        Function ConsultarAreasDeMonitoreoActualPorEstudio(ByVal idEstudio As Integer) As DsEstudioArea

        Function ConsultarDatosDeAreasQuePertenecenAMonitoreoActualPorEstudio(ByVal idEstudio As Integer) As DsEstudioArea

        ''' <summary>
        ''' Keyed by idEstudioArea but returns DsEstudioOficina, the same type as
        ''' ConsultarPromedioPEPorOficinasDeAreaSegunMonitoreoActual in IDaoEstudioOficina.
        ''' </summary>
        Function ConsultarPromedioPEPorAreaSegunMonitoreoActual(ByVal idEstudioArea As Integer) As DsEstudioOficina

        ''' <summary>
        ''' Takes no IDataBase, unlike ActualizarUsuarioPorIdEstudioEscenario in
        ''' IDaoEstudioEscenario. Both take the record id first and the user id second.
        ''' </summary>
        Sub ActualizacionDeUsuarioPorIdEstudioArea(ByVal idEstudioArea As Integer, _
                                                   ByVal idUsuario As Integer)

        Function ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioArea

        ''' <summary>
        ''' Takes a whole row and the caller's db. The office counterpart takes an id and a Boolean
        ''' and no db.
        ''' </summary>
        Sub ActualizarSeleccionImprimirPorIdEstudioArea(ByVal estudioArea As DsEstudioArea.TblEstudioAreaRow, ByVal db As IDataBase)

        Function ObtenerPEdeEstudioAreaParaAuditoria(ByVal idEstudioArea As Integer) As DsEstudioArea

        Sub GuardarPEyRRDeAuditoriaCumplControlParaArea(ByVal estudioArea As DsEstudioArea)

        Function ConsultarPorcentajeCumplimientoControlesPorAreas(ByVal idPlanAuditoria As Integer) As DsEstudioArea

        ''' <summary>
        ''' Keyed by area and audit plan, whereas ConsultarHallazgosCumplControlesPorEscenario takes
        ''' only idEstudioEscenario.
        ''' </summary>
        Function ConsultarHallazgosCumplControlesPorArea(ByVal idEstudioArea As Integer, _
                                                         ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoControl

    End Interface

End Namespace
