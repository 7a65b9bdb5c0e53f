Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocioImpl.GestorAuditoriaSGR

''' <summary>
''' Implementa los Servicios relacionados con la auditoria para SGR
''' </summary>
Public Class AuditoriaSGR
    Implements IAuditoriaSGR

#Region "Objetivo 7 : Evaluar el cumplimiento del Sistema de Gestion de Riesgos realizando auditorias, "

#Region "PLANEAR  AUDITORÍA DE CUMPLIMIENTO DE CONTROLES"

#Region "Seleccionar de Oficinas  que se van a Auditar"

    ''' <summary>
    ''' Returns the office selection for one audit plan. Like every member of this class, it
    ''' keeps no state: it fetches the shared gestor through getInstance on each call and hands
    ''' the argument through unchanged. The gestor's exceptions are not caught here, so they
    ''' reach the caller.
    ''' </summary>
    Public Function ConsultarSeleccionEstudioParaVerificarCumplimientoControles( _
        ByVal idPlanAuditoria As Integer) _
        As DsEstudioAuditoria _
        Implements IAuditoriaSGR.ConsultarSeleccionEstudioParaVerificarCumplimientoControles

        ' The guide-compliance gestor is fetched from getInstance on every call; no field caches
        ' it, so whatever getInstance returns at call time is the object that answers.
        Dim gestor As GestorGuiaCumplimientoControl = _
            GestorGuiaCumplimientoControl.getInstance()

        ' The DsEstudioAuditoria goes back as the gestor returned it. If the gestor returns
        ' Nothing, the caller gets Nothing, because there is no default or empty dataset built at
        ' this layer.
        Return gestor.ConsultarSeleccionEstudioParaVerificarCumplimientoControles( _
            idPlanAuditoria)

    End Function

    ''' <summary>
    ''' This returns nothing and checks neither id here. A zero or unknown id goes straight to
    ''' the gestor.
    ''' </summary>
    Public Sub GuardarSeleccionEstudio( _
        ByVal idPlanAuditoria As Integer, _
        ByVal idEstudio As Integer) _
        Implements IAuditoriaSGR.GuardarSeleccionEstudio

        ' Saving the selection uses the same gestor type as the query above, so reading and
        ' writing a plan's study selection both go through GestorGuiaCumplimientoControl.
        Dim gestor As GestorGuiaCumplimientoControl = _
            GestorGuiaCumplimientoControl.getInstance()

        ' Arguments keep their declared order. A call with idPlanAuditoria 3 and idEstudio 8
        ' reaches the gestor as (3, 8). Both are Integer, so a swapped call site compiles without
        ' any warning.
        gestor.GuardarSeleccionEstudio( _
            idPlanAuditoria, _
            idEstudio)
    End Sub
#End Region

#Region "Planear de Guía de Auditoria de Cumplimiento Controles"
    ''' <summary>
    ''' Reads a plan's areas and offices through GestorGuiaCumplimientoControl, while the matching
    ''' save, GuardarEstudioOficinaParaAuditoriaCumplControl, writes through
    ''' GestorEstudioOficinaAuditoria. Both sides use DsEstudioOficina, so a dataset read here has
    ''' the type that save accepts. A change to how these rows are read or written has to be traced
    ''' into both gestor classes.
    ''' </summary>
    Public Function ConsultarAreasOficinasParaAuditoriaCumplControl( _
                        ByVal idPlanAuditoria As Integer) _
                        As DsEstudioOficina _
                        Implements IAuditoriaSGR.ConsultarAreasOficinasParaAuditoriaCumplControl
        ' Same guide gestor type as the study selection. Here it is keyed only by the audit plan,
        ' not by the study.
        Dim gestor As GestorGuiaCumplimientoControl = _
            GestorGuiaCumplimientoControl.getInstance()

        ' The plan id is the only key. The DsEstudioOficina is returned untouched, so its row
        ' order and contents are the gestor's.
        Return gestor.ConsultarAreasOficinasParaAuditoriaCumplControl(idPlanAuditoria)

    End Function
    ''' <summary>
    ''' The dataset is passed as the same reference the caller holds. Nothing here copies it,
    ''' filters it or checks it for empty tables.
    ''' </summary>
    Public Sub GuardarEstudioOficinaParaAuditoriaCumplControl( _
                       ByVal estudioAreaOficina As DsEstudioOficina) _
                       Implements IAuditoriaSGR.GuardarEstudioOficinaParaAuditoriaCumplControl
        ' Writing office studies goes to GestorEstudioOficinaAuditoria, not to the guide gestor
        ' that served the read in ConsultarAreasOficinasParaAuditoriaCumplControl.
        Dim gestor As GestorEstudioOficinaAuditoria = _
            GestorEstudioOficinaAuditoria.getInstance()

        ' There is no Try block here, so an exception raised while saving reaches the caller
        ' directly. The gestor sees the caller's own dataset reference.
        gestor.GuardarEstudioOficinaParaAuditoriaCumplControl(estudioAreaOficina)

    End Sub
    ''' <summary>
    ''' Only forwards the office dataset, with the print selection already set by the caller. No
    ''' row is read or changed at this layer.
    ''' </summary>
    Public Sub ActualizarSeleccionImprimirDeEstudioOficinaParaCumplimientoControles( _
                  ByVal estudioOficina As DsEstudioOficina) _
                  Implements IAuditoriaSGR.ActualizarSeleccionImprimirDeEstudioOficinaParaCumplimientoControles
        ' The print-selection update uses the same gestor type as the office-study save just
        ' above.
        Dim gestor As GestorEstudioOficinaAuditoria = _
            GestorEstudioOficinaAuditoria.getInstance()

        ' Whether only the print selection or whole rows are written is decided inside the gestor
        ' method, not here.
        gestor.ActualizarSeleccionImprimirDeEstudioOficinaParaCumplimientoControles(estudioOficina)
    End Sub

    ''' <summary>
    ''' Keyed by idEstudio rather than by the audit plan, unlike the office queries above, so the
    ''' caller must already hold the study id. The blank guides come back as
    ''' DsGuiaAutoaseguramientoControl, the same type that
    ''' GuardarEvaluacionAuditoriaCumplimientoControlesPorAmenaza accepts and that the
    ''' answered-guide report returns.
    ''' </summary>
    Public Function GenerarGuiasCumplimientoControlSinResponder( _
                                ByVal idEstudio As Integer) _
                                As DsGuiaAutoaseguramientoControl _
                                Implements IAuditoriaSGR.GenerarGuiasCumplimientoControlSinResponder
        ' Guide generation belongs to the guide gestor type, which also serves guide answers,
        ' single guide rows and the answered-guide report further down.
        Dim gestor As GestorGuiaCumplimientoControl = _
            GestorGuiaCumplimientoControl.getInstance()

        ' Nothing at this layer checks whether guides already exist for the study before
        ' generating. Any such rule would have to live in the gestor.
        Return gestor.GenerarGuiasCumplimientoControlSinResponder(idEstudio)

    End Function
#End Region

#End Region

#Region "DIRIGIR  AUDITORÍA DE CUMPLIMIENTO DE CONTROLES"

#Region "Evaluar Guia de Cumplimiento de Controles"

    ''' <summary>
    ''' Fetches the area and office names for a single office-study record, for use as display
    ''' headers.
    ''' </summary>
    Public Function ConsultarNombresAreaYOficinaParaAuditoria( _
                        ByVal idEstudioOficinaAuditoria As Integer) _
                    As DsEstudioOficina _
                    Implements IAuditoriaSGR.ConsultarNombresAreaYOficinaParaAuditoria

        ' Name lookups for one office study go through the office-study gestor, the same type used
        ' for the office saves above.
        Dim gestor As GestorEstudioOficinaAuditoria = _
            GestorEstudioOficinaAuditoria.getInstance()

        ' One office-study id goes in and one DsEstudioOficina comes out. The caller reads the
        ' area and office names from its rows.
        Return gestor.ConsultarNombresAreaYOficinaParaAuditoria( _
            idEstudioOficinaAuditoria)
    End Function

    ''' <summary>
    ''' Lists the threats of one office study's guide through GestorEstudioOficinaAuditoria. The
    ''' controls query below takes the same office-study id plus a threat-study id, but it is
    ''' answered by GestorGuiaCumplimientoControl. The threats and their controls therefore come
    ''' from two different gestor classes.
    ''' </summary>
    Public Function ConsultarAmenazasDeGuiaPorIdEstudioOficinaParaAuditoria( _
                        ByVal idEstudioOficinaAuditoria As Integer) _
                    As DsEstudioAmenazaOficina _
                    Implements IAuditoriaSGR.ConsultarAmenazasDeGuiaPorIdEstudioOficinaParaAuditoria

        ' The office-study gestor again, fetched fresh from getInstance on this call.
        Dim gestor As GestorEstudioOficinaAuditoria = _
            GestorEstudioOficinaAuditoria.getInstance()

        ' The DsEstudioAmenazaOficina is returned as is. No filter or sort is applied to the
        ' threat rows at this layer.
        Return gestor.ConsultarAmenazasDeGuiaPorIdEstudioOficinaParaAuditoria( _
            idEstudioOficinaAuditoria)

    End Function

    ''' <summary>
    ''' The arguments go in the order office study, then threat study. Both are Integer, so
    ''' swapping them still compiles.
    ''' </summary>
    Public Function ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenazaParaAuditoria( _
                        ByVal idEstudioOficinaAuditoria As Integer, _
                        ByVal idEstudioAmenaza As Integer) _
                    As DsGuiaAutoaseguramientoControl _
                    Implements IAuditoriaSGR.ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenazaParaAuditoria

        ' Controls for a threat are guide rows, so they come from the guide gestor, not from the
        ' office-study gestor that listed the threats.
        Dim gestor As GestorGuiaCumplimientoControl = _
            GestorGuiaCumplimientoControl.getInstance()

        ' Both ids pass in the declared order. Office study 4 with threat study 9 reaches the
        ' gestor as (4, 9).
        Return gestor. _
            ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenazaParaAuditoria( _
            idEstudioOficinaAuditoria, _
            idEstudioAmenaza)

    End Function

    ''' <summary>
    ''' comentario reaches the gestor as given. A Nothing or empty comment is not replaced or
    ''' trimmed here.
    ''' </summary>
    Public Sub GuardarRespuestaDePreguntaGuiaCumplControlSGR( _
                        ByVal idGuiaCumplControlAud As Integer, _
                        ByVal idRespuestaEmpresa As Integer, _
                        ByVal comentario As String) _
                    Implements IAuditoriaSGR.GuardarRespuestaDePreguntaGuiaCumplControlSGR

        ' Single answers are saved through the guide gestor, the same type that saves the whole
        ' evaluation in the next member.
        Dim gestor As GestorGuiaCumplimientoControl = _
            GestorGuiaCumplimientoControl.getInstance()

        ' Three values pass straight through in order: answered guide row, company answer,
        ' comment. idRespuestaEmpresa is not checked against any list of allowed answers here.
        gestor. _
            GuardarRespuestaDePreguntaGuiaCumplControlSGR( _
            idGuiaCumplControlAud, _
            idRespuestaEmpresa, _
            comentario)

    End Sub

    ''' <summary>
    ''' Saves a whole evaluated set of guide rows in one call.
    ''' GuardarRespuestaDePreguntaGuiaCumplControlSGR, by contrast, saves one answer from three
    ''' scalar values. Both reach GestorGuiaCumplimientoControl. The dataset goes over by reference,
    ''' and nothing here counts or filters its rows, so an empty dataset is passed on too.
    ''' </summary>
    Public Sub GuardarEvaluacionAuditoriaCumplimientoControlesPorAmenaza( _
                        ByVal dsGuiaCumplimiento As DsGuiaAutoaseguramientoControl) _
                    Implements IAuditoriaSGR.GuardarEvaluacionAuditoriaCumplimientoControlesPorAmenaza

        ' Same guide gestor type as the single-answer save above.
        Dim gestor As GestorGuiaCumplimientoControl = _
            GestorGuiaCumplimientoControl.getInstance()

        ' Any exception the gestor raises while saving propagates to the caller, because this
        ' layer catches nothing.
        gestor. _
            GuardarEvaluacionAuditoriaCumplimientoControlesPorAmenaza(dsGuiaCumplimiento)

    End Sub

    ''' <summary>
    ''' A single guide row is still returned inside the full DsGuiaAutoaseguramientoControl
    ''' type.
    ''' </summary>
    Public Function ConsultarFilaGuiaAuditoriaCumplControlPoridGuia( _
                        ByVal idGuia As Integer) _
                    As DsGuiaAutoaseguramientoControl _
                    Implements IAuditoriaSGR.ConsultarFilaGuiaAuditoriaCumplControlPoridGuia

        ' Single guide rows are read through the guide gestor, the same type that saved them.
        Dim gestor As GestorGuiaCumplimientoControl = _
            GestorGuiaCumplimientoControl.getInstance()

        ' The guide id is the only key. Unlike the answer save, it needs no plan or office id.
        Return gestor.ConsultarFilaGuiaAuditoriaCumplControlPoridGuia( _
            idGuia)

    End Function

#End Region

#Region "Registrar Motivo de Incumplimientos"

    ''' <summary>
    ''' Lists the noncompliance reasons for one guide row within one plan. The guide id comes first
    ''' and the plan second. Both are Integer, so a swapped call compiles. The noncompliance-reason
    ''' members of this class, for both the controls and the norms audits, go through
    ''' GestorMotivoIncumplimientoSGR.
    ''' </summary>
    Public Function ConsultarMotivosPorIdGuiaAndIdPlanAuditoria( _
                        ByVal idGuia As Integer, _
                        ByVal idPlanAuditoria As Integer) _
                    As DsMotivoIncumplimientoSgr _
                    Implements IAuditoriaSGR.ConsultarMotivosPorIdGuiaAndIdPlanAuditoria

        ' The reason gestor, fetched fresh from getInstance on this call.
        Dim gestor As GestorMotivoIncumplimientoSGR = _
            GestorMotivoIncumplimientoSGR.getInstance()

        ' Guide 20 in plan 7 reaches the gestor as (20, 7). The DsMotivoIncumplimientoSgr comes
        ' back unchanged.
        Return gestor.ConsultarMotivosPorIdGuiaAndIdPlanAuditoria( _
                idGuia, idPlanAuditoria)

    End Function

    ''' <summary>
    ''' Deletes by id alone. Nothing here confirms that the reason belongs to the current plan.
    ''' </summary>
    Public Sub EliminarMotivoIncumplimientoSgrParaAuditoria( _
                    ByVal idMotivoIncumplimientoSgr As Integer) _
        Implements IAuditoriaSGR.EliminarMotivoIncumplimientoSgrParaAuditoria
        ' Deletion uses the same reason gestor type as the reads and saves around it.
        Dim gestor As GestorMotivoIncumplimientoSGR = _
            GestorMotivoIncumplimientoSGR.getInstance()

        ' Only the reason id travels. An id that matches no row is passed on just the same, and
        ' what happens then is decided by the gestor.
        gestor.EliminarMotivoIncumplimientoSgrParaAuditoria( _
            idMotivoIncumplimientoSgr)

    End Sub

    ''' <summary>
    ''' The dataset reference is forwarded as is. How its rows are inserted or updated is
    ''' decided by the gestor.
    ''' </summary>
    Public Sub GuardarRelacionOficinaMotivoIncumplimientoParaAuditoriaSgr( _
                 ByVal dsMotivo As DsMotivoIncumplimientoSgr) _
        Implements IAuditoriaSGR.GuardarRelacionOficinaMotivoIncumplimientoParaAuditoriaSgr

        ' Same reason gestor type as the delete above.
        Dim gestor As GestorMotivoIncumplimientoSGR = _
            GestorMotivoIncumplimientoSGR.getInstance()

        ' The office-reason links are saved from the caller's dataset. Any exception from the
        ' gestor reaches the caller directly.
        gestor.GuardarRelacionOficinaMotivoIncumplimientoParaAuditoriaSgr(dsMotivo)

    End Sub

#End Region

#Region "Editar Motivo de Incumplimiento"
    ''' <summary>
    ''' Keyed by the answered guide row (idGuiaCumplControlAud), not by the plan or the office.
    ''' </summary>
    Public Function ConsultarMotivoIncumplimientoSGRParaAuditoria( _
                 ByVal idGuiaCumplControlAud As Integer) _
         As DsMotivoIncumplimientoSgr _
         Implements IAuditoriaSGR.ConsultarMotivoIncumplimientoSGRParaAuditoria

        ' Reason editing uses the same reason gestor type as reason registration.
        Dim gestor As GestorMotivoIncumplimientoSGR = _
            GestorMotivoIncumplimientoSGR.getInstance()

        ' The answered guide row id is the only key. The result is a DsMotivoIncumplimientoSgr
        ' even when it holds a single reason.
        Return gestor.ConsultarMotivoIncumplimientoSGRParaAuditoria( _
                idGuiaCumplControlAud)

    End Function

    ''' <summary>
    ''' Saves the reason dataset edited in this region. It pairs with
    ''' ConsultarMotivoIncumplimientoSGRParaAuditoria, which reads it by idGuiaCumplControlAud. The
    ''' gestor receives the caller's reference, so the rows the caller edited are the rows the
    ''' gestor sees.
    ''' </summary>
    Public Sub GuardarMotivoIncumplimientoParaAuditoriaSGR( _
                        ByVal motivo As DsMotivoIncumplimientoSgr) _
        Implements IAuditoriaSGR.GuardarMotivoIncumplimientoParaAuditoriaSGR

        ' Same reason gestor type as the read just above.
        Dim gestor As GestorMotivoIncumplimientoSGR = _
            GestorMotivoIncumplimientoSGR.getInstance()

        ' Nothing is returned. A caller that needs the saved values has to read them again through
        ' ConsultarMotivoIncumplimientoSGRParaAuditoria.
        gestor.GuardarMotivoIncumplimientoParaAuditoriaSGR(motivo)

    End Sub
#End Region

#Region "Ver Reporte de Guía de Cumplimiento de Controles"

    ''' <summary>
    ''' Builds the report of answered guides, keyed by idEstudio like
    ''' GenerarGuiasCumplimientoControlSinResponder. It returns the same
    ''' DsGuiaAutoaseguramientoControl type, so the blank and the answered guide sets share one
    ''' dataset type.
    ''' </summary>
    Public Function GenerarReporteGuiasCumplControlesDiligenciada( _
                    ByVal idEstudio As Integer) _
                    As DsGuiaAutoaseguramientoControl _
                    Implements IAuditoriaSGR.GenerarReporteGuiasCumplControlesDiligenciada
        ' The guide gestor that generated the blank guides also builds this report.
        Dim gestor As GestorGuiaCumplimientoControl = _
            GestorGuiaCumplimientoControl.getInstance()

        ' The study id is the only argument. The report dataset is returned exactly as the gestor
        ' built it.
        Return gestor.GenerarReporteGuiasCumplControlesDiligenciada(idEstudio)
    End Function
#End Region

#Region "Generar Informe de Auditoria de Cumplimiento de Controles"

#Region "Análisis de Incumplimientos"

    ''' <summary>
    ''' This member's name differs from the gestor method it calls
    ''' (ConsultarMotivosIncumplimientoParaAuditoria). Search for both names when tracing it.
    ''' tipoMotivo is forwarded without any range check.
    ''' </summary>
    Public Function ConsultarMotivosParaAuditoria( _
                        ByVal idPlanAuditoria As Integer, _
                        ByVal tipoMotivo As Integer) _
                    As DsMotivoIncumplimientoSgr _
                    Implements IAuditoriaSGR.ConsultarMotivosParaAuditoria

        ' The reason gestor serves the incumplimiento analysis too.
        Dim gestor As GestorMotivoIncumplimientoSGR = _
            GestorMotivoIncumplimientoSGR.getInstance()

        ' Plan and tipoMotivo travel in that order. Plan 7 with tipoMotivo 2 reaches the gestor as
        ' (7, 2).
        Return gestor.ConsultarMotivosIncumplimientoParaAuditoria( _
                idPlanAuditoria, tipoMotivo)

    End Function

    ''' <summary>
    ''' The count comes straight from the gestor. This layer does not map or default it.
    ''' </summary>
    Public Function ConsultarNumeroVecesDeMotivoIncControlEnOficina( _
                       ByVal idEstudioOficinaAuditoria As Integer, _
                       ByVal idMotivoIncumplimiento As Integer) _
                   As Integer _
                   Implements IAuditoriaSGR.ConsultarNumeroVecesDeMotivoIncControlEnOficina

        ' This counter is keyed by the controls audit's office study. The norms audit has its own
        ' counter, ConsultarNumeroVecesDeMotivoIncNormaEnOficina, keyed by idOficinaAuditoria.
        Dim gestor As GestorMotivoIncumplimientoSGR = _
            GestorMotivoIncumplimientoSGR.getInstance()

        ' The order is office study, then reason. (4, 11) asks the gestor for the count of reason
        ' 11 in office study 4.
        Return gestor.ConsultarNumeroVecesDeMotivoIncControlEnOficina( _
                        idEstudioOficinaAuditoria, idMotivoIncumplimiento)

    End Function
#End Region

#Region "Determinar Hallazgos de la Auditoria"

#Region "Desarrollar Hallazgos"

    ''' <summary>
    ''' idUsuario is only forwarded. Nothing at this layer checks or uses it.
    ''' </summary>
    Public Function ConsultarAreasOficinasParaDesarrolloHallazgosAuditoria( _
                        ByVal idPlanAuditoria As Integer, _
                        ByVal idUsuario As Integer) _
                        As DsEstudioOficina _
                    Implements IAuditoriaSGR. _
                    ConsultarAreasOficinasParaDesarrolloHallazgosAuditoria

        ' Office listing for findings goes through the office-study gestor, like the
        ' planning-stage office list.
        Dim gestor As GestorEstudioOficinaAuditoria = _
            GestorEstudioOficinaAuditoria.getInstance()


        ' Plan and user ids pass in that order. Both are Integer, so a swap at the call site
        ' compiles.
        Return gestor. _
            ConsultarAreasOficinasParaDesarrolloHallazgosAuditoria( _
            idPlanAuditoria, _
            idUsuario)

    End Function

    ''' <summary>
    ''' Returns compliance per threat for one office study as DsEstudioAmenazaOficina, the same type
    ''' and gestor as ConsultarAmenazasDeGuiaPorIdEstudioOficinaParaAuditoria. The findings query
    ''' right after it takes an idEstudioAmenazaAuditoria instead of the office-study id.
    ''' </summary>
    Public Function ConsultarCumplimientoControlesDeAmenazasPorOficina( _
                        ByVal idEstudioOficinaAuditoria As Integer) _
                    As DsEstudioAmenazaOficina _
                    Implements IAuditoriaSGR. _
                    ConsultarCumplimientoControlesDeAmenazasPorOficina

        ' Same office-study gestor type as the office list above.
        Dim gestor As GestorEstudioOficinaAuditoria = _
            GestorEstudioOficinaAuditoria.getInstance()

        ' The office-study id is the only key. Rows come back in whatever order the gestor gives
        ' them.
        Return gestor. _
            ConsultarCumplimientoControlesDeAmenazasPorOficina( _
            idEstudioOficinaAuditoria)

    End Function


    ''' <summary>
    ''' Lists the findings for one threat study through the office-study gestor, while single
    ''' findings are read and saved through GestorHallazgoCumplimientoControl just below. Tracing
    ''' findings therefore means looking in both gestor classes.
    ''' </summary>
    Public Function ConsultarHallazgosAuditoriaPorAmenaza( _
                        ByVal idEstudioAmenazaAuditoria As Integer) _
                    As DsHallazgoCumplimientoControl _
                    Implements IAuditoriaSGR. _
                    ConsultarHallazgosAuditoriaPorAmenaza

        ' The office-study gestor again, not the finding gestor.
        Dim gestor As GestorEstudioOficinaAuditoria = _
            GestorEstudioOficinaAuditoria.getInstance()

        ' The threat-study id is the only argument. Its findings come back as
        ' DsHallazgoCumplimientoControl.
        Return gestor. _
            ConsultarHallazgosAuditoriaPorAmenaza( _
                idEstudioAmenazaAuditoria)

    End Function

    ''' <summary>
    ''' Returns one finding inside the full DsHallazgoCumplimientoControl type.
    ''' </summary>
    Public Function ConsultarHallazgoAuditoriaCumplimientoControlPorId( _
                        ByVal idHallazgoCumplimientoControl As Integer) _
                    As DsHallazgoCumplimientoControl _
                    Implements IAuditoriaSGR. _
                    ConsultarHallazgoAuditoriaCumplimientoControlPorId

        ' Single findings are handled by the finding gestor, which also saves findings and their
        ' analysis and validation.
        Dim gestor As GestorHallazgoCumplimientoControl = _
            GestorHallazgoCumplimientoControl.getInstance()

        ' The finding id is the only key, and the result is returned unchanged.
        Return gestor. _
            ConsultarHallazgoAuditoriaCumplimientoControlPorId( _
                idHallazgoCumplimientoControl)

    End Function

    ''' <summary>
    ''' The Integer comes back from the gestor unchanged. Its meaning is set there, not here.
    ''' </summary>
    Public Function GuardarHallazgoAuditoriaCumplimientoControles( _
                        ByVal hallazgo As DsHallazgoCumplimientoControl) _
                    As Integer _
                    Implements IAuditoriaSGR. _
                    GuardarHallazgoAuditoriaCumplimientoControles

        ' Same finding gestor type as the read above.
        Dim gestor As GestorHallazgoCumplimientoControl = _
            GestorHallazgoCumplimientoControl.getInstance()

        ' The dataset reference goes in, and the gestor's Integer comes straight back out.
        Return gestor. _
            GuardarHallazgoAuditoriaCumplimientoControles( _
                hallazgo)

    End Function

#End Region

#Region "Regitrar-Analisis de Hallazgo  "

    ''' <summary>
    ''' Reads threat details by idEstudioAmenazaAuditoria through the office-study gestor, in the
    ''' finding-analysis region. The result has the same DsEstudioAmenazaOficina type as the
    ''' per-office threat lists.
    ''' </summary>
    Public Function ConsultarDatosAmenazaPorIdEstudioAmenazaAuditoria( _
                        ByVal idEstudioAmenazaAuditoria As Integer) _
                    As DsEstudioAmenazaOficina _
                    Implements IAuditoriaSGR.ConsultarDatosAmenazaPorIdEstudioAmenazaAuditoria

        ' The office-study gestor, fetched fresh from getInstance.
        Dim gestor As GestorEstudioOficinaAuditoria = _
            GestorEstudioOficinaAuditoria.getInstance()

        ' The single threat-study id is forwarded, and the DsEstudioAmenazaOficina returns as is.
        Return gestor.ConsultarDatosAmenazaPorIdEstudioAmenazaAuditoria( _
                idEstudioAmenazaAuditoria)

    End Function

    ''' <summary>
    ''' Takes a finding id and a threat-study id, in that order. No office id is passed. Causes are
    ''' reason rows, so they come back as DsMotivoIncumplimientoSgr from the reason gestor.
    ''' </summary>
    Public Function ConsultarCausasDeHallazgoPorAmenazaAndOficina( _
                        ByVal idHallazgoCumplimientoControl As Integer, _
                        ByVal idEstudioAmenaza As Integer) _
                    As DsMotivoIncumplimientoSgr _
                    Implements IAuditoriaSGR. _
                    ConsultarCausasDeHallazgoPorAmenazaAndOficina

        ' The reason gestor type, the same one that registered the noncompliance reasons.
        Dim gestor As GestorMotivoIncumplimientoSGR = _
            GestorMotivoIncumplimientoSGR.getInstance()

        ' Finding 20 with threat study 9 reaches the gestor as (20, 9). Both are Integer, so their
        ' order is not checked by the compiler.
        Return gestor. _
            ConsultarCausasDeHallazgoPorAmenazaAndOficina( _
                idHallazgoCumplimientoControl, _
                idEstudioAmenaza)

    End Function

    ''' <summary>
    ''' Saves the analysis part of a finding with the same dataset type and gestor as
    ''' GuardarHallazgoAuditoriaCumplimientoControles, and it also returns the gestor's Integer
    ''' unchanged. Which columns each of the two writes is decided in
    ''' GestorHallazgoCumplimientoControl.
    ''' </summary>
    Public Function GuardarAnalisisHallazgoAuditoriaCumplimientoControles( _
                        ByVal hallazgo As DsHallazgoCumplimientoControl) _
                    As Integer _
                    Implements IAuditoriaSGR. _
                    GuardarAnalisisHallazgoAuditoriaCumplimientoControles

        ' Same finding gestor type as the finding save.
        Dim gestor As GestorHallazgoCumplimientoControl = _
            GestorHallazgoCumplimientoControl.getInstance()

        ' The gestor's Integer is returned without being read at this layer.
        Return gestor. _
            GuardarAnalisisHallazgoAuditoriaCumplimientoControles( _
                hallazgo)

    End Function

    ''' <summary>
    ''' Takes three Integers in the order finding, reason, threat study. A call with (20, 5, 9)
    ''' reaches the gestor as (20, 5, 9). Because all three are Integer, a reordered call site still
    ''' compiles. The controls return as DsGuiaAutoaseguramientoControl even though the reason
    ''' gestor produces them.
    ''' </summary>
    Public Function ConsultarControlesAsociadosCausaIncumpliemiento( _
                        ByVal idHallazgoCumplimientoControl As Integer, _
                        ByVal idMotivoIncumplimientoSgr As Integer, _
                        ByVal idEstudioAmenaza As Integer) _
                    As DsGuiaAutoaseguramientoControl _
                    Implements IAuditoriaSGR. _
                    ConsultarControlesAsociadosCausaIncumpliemiento

        ' The reason gestor answers this, not the guide gestor that owns the guide rows.
        Dim gestor As GestorMotivoIncumplimientoSGR = _
            GestorMotivoIncumplimientoSGR.getInstance()

        ' The three ids pass in declared order, with nothing added or dropped.
        Return gestor. _
            ConsultarControlesAsociadosCausaIncumpliemiento( _
                idHallazgoCumplimientoControl, _
                idMotivoIncumplimientoSgr, _
                idEstudioAmenaza)

    End Function
#End Region

#Region "Validar Hallazgo "
    ''' <summary>
    ''' Unlike the other two finding saves of the controls audit, this is a Sub and gives no Integer
    ''' back. The norms counterpart, GuardarValidacionHallazgoAuditoriaCumplimientoNormas, is a
    ''' Function that returns one, so the two audits differ at this step.
    ''' </summary>
    Public Sub GuardarValidacionHallazgoAuditoriaCumplimientoControles( _
                        ByVal hallazgo As DsHallazgoCumplimientoControl) _
                    Implements IAuditoriaSGR. _
                    GuardarValidacionHallazgoAuditoriaCumplimientoControles

        ' Same finding gestor type as the finding and analysis saves.
        Dim gestor As GestorHallazgoCumplimientoControl = _
            GestorHallazgoCumplimientoControl.getInstance()

        ' The caller's dataset goes over by reference. Exceptions from the gestor propagate, since
        ' there is no Try block here.
        gestor. _
            GuardarValidacionHallazgoAuditoriaCumplimientoControles( _
                hallazgo)

    End Sub
#End Region

#Region "Consultar Hallazgos por Areas"
    ''' <summary>
    ''' This gestor sits in the GestorSGR namespace, which the imports do not cover, so it stays
    ''' qualified.
    ''' </summary>
    Public Function ConsultarPorcentajeCumplimientoControlesPorAreas( _
                        ByVal idPlanAuditoria As Integer) _
                    As DsEstudioArea _
                    Implements IAuditoriaSGR. _
                    ConsultarPorcentajeCumplimientoControlesPorAreas

        ' This area-study gestor is used by the two area queries of the controls audit and by no
        ' other member of this class.
        Dim gestor As GestorSGR.GestorEstudioArea = _
            GestorSGR.GestorEstudioArea.getInstance()

        ' The plan id is the only key. Percentages arrive already computed in DsEstudioArea, and
        ' no arithmetic is done here.
        Return gestor. _
            ConsultarPorcentajeCumplimientoControlesPorAreas( _
                idPlanAuditoria)

    End Function

    ''' <summary>
    ''' Takes the area first and the plan second. The norms counterpart,
    ''' ConsultarHallazgosCumplNormasPorArea, uses the same order but is served by
    ''' GestorOficinaAuditoria.
    ''' </summary>
    Public Function ConsultarHallazgosCumplControlesPorArea( _
                        ByVal idEstudioArea As Integer, _
                        ByVal idPlanAuditoria As Integer) _
                    As DsHallazgoCumplimientoControl _
                    Implements IAuditoriaSGR. _
                    ConsultarHallazgosCumplControlesPorArea

        ' Same area-study gestor as the percentage query above.
        Dim gestor As GestorSGR.GestorEstudioArea = _
            GestorSGR.GestorEstudioArea.getInstance()

        ' Area 2 in plan 7 reaches the gestor as (2, 7).
        Return gestor. _
            ConsultarHallazgosCumplControlesPorArea( _
                idEstudioArea, _
                idPlanAuditoria)

    End Function

#End Region

#Region "Consultar Hallazgos por Oficinas"
    ''' <summary>
    ''' Takes the plan first and the area second, which is the reverse of the area findings query
    ''' just above. A call with plan 7 and area 2 reaches the gestor as (7, 2).
    ''' </summary>
    Public Function ConsultarPorcentajeCumplimientoControlesPorOficinas( _
                        ByVal idPlanAuditoria As Integer, _
                        ByVal idEstudioArea As Integer) _
                    As DsEstudioOficina _
                    Implements IAuditoriaSGR. _
                    ConsultarPorcentajeCumplimientoControlesPorOficinas

        ' Office percentages come from the office-study gestor, not from the area-study gestor.
        Dim gestor As GestorEstudioOficinaAuditoria = _
            GestorEstudioOficinaAuditoria.getInstance()

        ' Both ids are forwarded in order. The DsEstudioOficina comes back unchanged.
        Return gestor. _
            ConsultarPorcentajeCumplimientoControlesPorOficinas(idPlanAuditoria, _
                                                                idEstudioArea)
    End Function

    ''' <summary>
    ''' Keyed by the office study alone. The plan is implied by that record.
    ''' </summary>
    Public Function ConsultarHallazgosCumplControlesPorOficina( _
                        ByVal idEstudioOficinaAuditoria As Integer) _
                    As DsHallazgoCumplimientoControl _
                    Implements IAuditoriaSGR. _
                    ConsultarHallazgosCumplControlesPorOficina

        ' Same office-study gestor type as the office percentages.
        Dim gestor As GestorEstudioOficinaAuditoria = _
            GestorEstudioOficinaAuditoria.getInstance()

        ' Only the office-study id travels, and the findings return as
        ' DsHallazgoCumplimientoControl.
        Return gestor. _
            ConsultarHallazgosCumplControlesPorOficina(idEstudioOficinaAuditoria)

    End Function

#End Region

#Region "Consultar Hallazgos por Escenario"

    ''' <summary>
    ''' The public name says Calcular, but the gestor method it calls is
    ''' ActualizarPerfilRiesgoAuditoriaCumplControlesPorEscenario. Nothing is returned.
    ''' </summary>
    Public Sub CalcularPEyRRPorEscenariosParaAuditoriaCumplControles( _
                        ByVal idPlanAuditoria As Integer, _
                        ByVal idEstudio As Integer) _
                    Implements IAuditoriaSGR. _
                    CalcularPEyRRPorEscenariosParaAuditoriaCumplControles

        ' Scenario work for the controls audit goes through GestorSGR.GestorEstudioEscenario,
        ' which is used by the three members of this region and nowhere else in this class.
        Dim gestor As GestorSGR.GestorEstudioEscenario = _
            GestorSGR.GestorEstudioEscenario.getInstance()

        ' The plan and study ids pass in that order. Both are Integer.
        gestor. _
            ActualizarPerfilRiesgoAuditoriaCumplControlesPorEscenario( _
                idPlanAuditoria, _
                idEstudio)

    End Sub

    ''' <summary>
    ''' Reads the scenario percentages by plan.
    ''' CalcularPEyRRPorEscenariosParaAuditoriaCumplControles uses the same gestor type, but this
    ''' class does not chain the two calls, so any order between them is up to the caller.
    ''' </summary>
    Public Function ConsultarPorcentajeCumplimientoControlesPorEscenarios( _
                        ByVal idPlanAuditoria As Integer) _
                    As DsEstudioEscenario _
                    Implements IAuditoriaSGR. _
                    ConsultarPorcentajeCumplimientoControlesPorEscenarios

        ' Same scenario gestor type as the update above.
        Dim gestor As GestorSGR.GestorEstudioEscenario = _
            GestorSGR.GestorEstudioEscenario.getInstance()

        ' The plan id is the only key, and the DsEstudioEscenario returns unchanged.
        Return gestor. _
            ConsultarPorcentajeCumplimientoControlesPorEscenarios( _
                idPlanAuditoria)

    End Function

    ''' <summary>
    ''' Keyed by the scenario-study id only, with no plan argument.
    ''' </summary>
    Public Function ConsultarHallazgosCumplControlesPorEscenario( _
                        ByVal idEstudioEscenario As Integer) _
                    As DsHallazgoCumplimientoControl _
                    Implements IAuditoriaSGR. _
                    ConsultarHallazgosCumplControlesPorEscenario

        ' The scenario gestor again, fetched fresh from getInstance.
        Dim gestor As GestorSGR.GestorEstudioEscenario = _
            GestorSGR.GestorEstudioEscenario.getInstance()


        ' The scenario-study id is forwarded alone. Findings come back in the shared
        ' DsHallazgoCumplimientoControl type.
        Return gestor. _
            ConsultarHallazgosCumplControlesPorEscenario( _
                idEstudioEscenario)

    End Function
#End Region

#Region "Consultar Hallazgos por Categoria"

    ''' <summary>
    ''' Mirrors the scenario update above, but goes through GestorSGR.GestorEstudioRiesgoAmenaza and
    ''' its ActualizarPerfilRiesgoAuditoriaCumplControlesPorCategoria method. It takes the plan,
    ''' then the study, and returns nothing.
    ''' </summary>
    Public Sub CalcularPEyRRPorCategoriasParaAuditoriaCumplControles( _
                        ByVal idPlanAuditoria As Integer, _
                        ByVal idEstudio As Integer) _
                    Implements IAuditoriaSGR. _
                    CalcularPEyRRPorCategoriasParaAuditoriaCumplControles

        ' This gestor serves the three category members of this region.
        Dim gestor As GestorSGR.GestorEstudioRiesgoAmenaza = _
            GestorSGR.GestorEstudioRiesgoAmenaza.getInstance()

        ' Plan 7 with study 12 reaches the gestor as (7, 12).
        gestor. _
            ActualizarPerfilRiesgoAuditoriaCumplControlesPorCategoria( _
                idPlanAuditoria, _
                idEstudio)

    End Sub


    ''' <summary>
    ''' Reads the category percentages by plan through the same gestor type as the category update.
    ''' This member does not call that update.
    ''' </summary>
    Public Function ConsultarPorcentajeCumplimientoControlesPorCategorias( _
                        ByVal idPlanAuditoria As Integer) _
                    As DsEstudioCategoria _
                    Implements IAuditoriaSGR. _
                    ConsultarPorcentajeCumplimientoControlesPorCategorias

        ' Same category gestor type as the update.
        Dim gestor As GestorSGR.GestorEstudioRiesgoAmenaza = _
            GestorSGR.GestorEstudioRiesgoAmenaza.getInstance()

        ' The plan id alone is forwarded, and DsEstudioCategoria returns as the gestor built it.
        Return gestor. _
            ConsultarPorcentajeCumplimientoControlesPorCategorias( _
                idPlanAuditoria)

    End Function


    ''' <summary>
    ''' Keyed by the category-study id only.
    ''' </summary>
    Public Function ConsultarHallazgosCumplControlesPorCategoria( _
                        ByVal idEstudioCategoria As Integer) _
                    As DsHallazgoCumplimientoControl _
                    Implements IAuditoriaSGR. _
                    ConsultarHallazgosCumplControlesPorCategoria

        ' The category gestor again.
        Dim gestor As GestorSGR.GestorEstudioRiesgoAmenaza = _
            GestorSGR.GestorEstudioRiesgoAmenaza.getInstance()


        ' The category-study id is the only key. The result shares the findings dataset type with
        ' the area, office and scenario queries.
        Return gestor. _
            ConsultarHallazgosCumplControlesPorCategoria( _
                idEstudioCategoria)

    End Function


#End Region

#Region "Generar Informe de Auditoria de Tres Columnas"

    ''' <summary>
    ''' The three-column report for the controls audit comes from the finding gestor and is
    ''' keyed by the plan.
    ''' </summary>
    Public Function ConsultarInformeAuditoriaTresColumnasParaCumplControles( _
                         ByVal idPlanAuditoria As Integer) _
                     As DsHallazgoCumplimientoControl _
                     Implements IAuditoriaSGR. _
                     ConsultarInformeAuditoriaTresColumnasParaCumplControles

        ' Unlike the per-area, per-office and per-scenario findings queries, this report comes
        ' from the finding gestor itself.
        Dim gestor As GestorHallazgoCumplimientoControl = _
         GestorHallazgoCumplimientoControl.getInstance()

        ' The plan id is the only key for the whole three-column report.
        Return gestor. _
            ConsultarInformeAuditoriaTresColumnasParaCumplControles(idPlanAuditoria)

    End Function

#End Region

#End Region

#Region "PLANEACIÓN DE TRATAMIENTO"

#Region "Revisar Amenazas con PE no Apropiada en Auditoria CumplControles"

    ''' <summary>
    ''' This has no access modifier. In a VB class, a Function without one is Public, so this
    ''' member stays reachable outside the interface too.
    ''' </summary>
    Function ConsultarAmenazasConPENoApropiadaEnAuditoriaCumplControles( _
                ByVal idEstudio As Integer _
                ) _
            As DsEstudioAmenaza _
            Implements IAuditoriaSGR. _
            ConsultarAmenazasConPENoApropiadaEnAuditoriaCumplControles

        ' getInstance without parentheses still calls the method. VB allows leaving out the
        ' empty argument list.
        Dim gestor As GestorPlanTratamientoControlesSGR = _
         GestorPlanTratamientoControlesSGR.getInstance

        ' The study id goes through alone, and DsEstudioAmenaza comes back as the gestor produced
        ' it.
        Return gestor. _
            ConsultarAmenazasConPENoApropiadaEnAuditoriaCumplControles(idEstudio)

    End Function

    ''' <summary>
    ''' Returns a DsEstudioAmenaza for a single threat study, keyed by idEstudioAmenaza.
    ''' </summary>
    Function ConsultarValorProteccionAmenazaParaAuditoria( _
                ByVal idEstudioAmenaza As Integer _
                ) _
            As DsEstudioAmenaza _
            Implements IAuditoriaSGR. _
            ConsultarValorProteccionAmenazaParaAuditoria
        ' The same treatment gestor type as the query above.
        Dim gestor As GestorPlanTratamientoControlesSGR = _
         GestorPlanTratamientoControlesSGR.getInstance

        ' The threat-study id is the only key. Nothing here reads the protection value.
        Return gestor. _
            ConsultarValorProteccionAmenazaParaAuditoria(idEstudioAmenaza)

    End Function

    ''' <summary>
    ''' Keyed by idPlanMejoramientoGeneral, not by the audit plan or the study, so the caller needs
    ''' the general improvement plan's id here.
    ''' </summary>
    Function ConsultarAmenazasQueRequierenPlanTratamientoAudCimplControles( _
                ByVal idPlanMejoramientoGeneral As Integer _
                ) _
            As DsEstudioAmenaza _
            Implements IAuditoriaSGR. _
            ConsultarAmenazasQueRequierenPlanTratamientoAudCimplControles

        ' The treatment gestor, fetched fresh from getInstance.
        Dim gestor As GestorPlanTratamientoControlesSGR = _
         GestorPlanTratamientoControlesSGR.getInstance

        ' The general plan id is forwarded, and the threats return as DsEstudioAmenaza.
        Return gestor. _
            ConsultarAmenazasQueRequierenPlanTratamientoAudCimplControles(idPlanMejoramientoGeneral)

    End Function

#End Region

#Region "Plan de Tratamiento de Controles"

    ''' <summary>
    ''' The order is threat study, then plan. Both are Integer, so swapping them still compiles.
    ''' </summary>
    Function ConsultarIncumplimientosPorAmenazaAndAuditoriaCumplControles( _
                ByVal idEstudioAmenaza As Integer, _
                ByVal idPlanAuditoria As Integer _
                ) _
            As DsMotivoIncumplimientoSgr _
            Implements IAuditoriaSGR. _
            ConsultarIncumplimientosPorAmenazaAndAuditoriaCumplControles

        ' Noncompliance per threat comes from the reason gestor, while the other members of this
        ' treatment region use GestorPlanTratamientoControlesSGR.
        Dim gestor As GestorMotivoIncumplimientoSGR = _
         GestorMotivoIncumplimientoSGR.getInstance

        ' (9, 7) reaches the gestor as threat study 9 in audit plan 7.
        Return gestor. _
            ConsultarIncumplimientosPorAmenazaAndAuditoriaCumplControles( _
                idEstudioAmenaza, _
                idPlanAuditoria)

    End Function

    ''' <summary>
    ''' Keyed by idPlanMejoramientoAmenaza, a per-threat plan id. That is a different key from the
    ''' idPlanMejoramientoGeneral used by the threat lists around it.
    ''' </summary>
    Function ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenazaParaAuditoriaCumplControles( _
                ByVal idPlanMejoramientoAmenaza As Integer _
                ) _
            As DsAccionTratamiento _
            Implements IAuditoriaSGR. _
            ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenazaParaAuditoriaCumplControles

        ' Same treatment gestor type as the threat queries.
        Dim gestor As GestorPlanTratamientoControlesSGR = _
         GestorPlanTratamientoControlesSGR.getInstance

        ' The treatment actions come back in DsAccionTratamiento.
        Return gestor. _
            ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenazaParaAuditoriaCumplControles( _
                idPlanMejoramientoAmenaza)

    End Function


#End Region

#Region "Plan de ejecución y seguimiento Auditoria Cumplimientos Controles"

#Region "Planear el seguimiento de tratamientos por amenaza"

    ''' <summary>
    ''' Uses the same key and gestor type as
    ''' ConsultarAmenazasQueRequierenPlanTratamientoAudCimplControles, but calls a separate gestor
    ''' method for follow-up planning.
    ''' </summary>
    Function ConsultarAmenazasQueRequierenManejoParaPlanearSeguimientoAudCumplControles( _
                ByVal idPlanMejoramientoGeneral As Integer _
                ) _
            As DsEstudioAmenaza _
            Implements IAuditoriaSGR. _
            ConsultarAmenazasQueRequierenManejoParaPlanearSeguimientoAudCumplControles

        ' The treatment gestor again.
        Dim gestor As GestorPlanTratamientoControlesSGR = _
         GestorPlanTratamientoControlesSGR.getInstance

        ' The general plan id is the only argument, and DsEstudioAmenaza returns unchanged.
        Return gestor. _
            ConsultarAmenazasQueRequierenManejoParaPlanearSeguimientoAudCumplControles( _
                idPlanMejoramientoGeneral)

    End Function

    ''' <summary>
    ''' Unlike the other threat queries here, this returns DsPlanMejoramientoAmenaza rather than
    ''' DsEstudioAmenaza.
    ''' </summary>
    Function ConsultarAmenazasYEstadoEnEjecutarSeguimientoCumplControles( _
                ByVal idPlanMejoramientoGeneral As Integer _
                ) _
            As DsPlanMejoramientoAmenaza _
            Implements IAuditoriaSGR. _
            ConsultarAmenazasYEstadoEnEjecutarSeguimientoCumplControles

        ' Same treatment gestor type as the follow-up planning query.
        Dim gestor As GestorPlanTratamientoControlesSGR = _
         GestorPlanTratamientoControlesSGR.getInstance

        ' The general plan id goes in, and the threats with their state come out in
        ' DsPlanMejoramientoAmenaza.
        Return gestor. _
            ConsultarAmenazasYEstadoEnEjecutarSeguimientoCumplControles( _
                idPlanMejoramientoGeneral)

    End Function

#End Region

#End Region

#End Region

#End Region

#End Region

    ''' <summary>
    ''' Unlike the controls office query, this one takes tipoAuditoria next to the plan and forwards
    ''' it without any check. The pair goes to GestorGuiaCumplNormasSGR, while the matching save
    ''' below goes through GestorOficinaAuditoria. Plan 7 with type 2 reaches the gestor as (7, 2).
    ''' </summary>
    Public Function ConsultarAreasOficinasParaAuditoriaCumplNormas(ByVal idPlanAuditoria As Integer, ByVal tipoAuditoria As Integer) As DsOficinaAuditoria Implements IAuditoriaSGR.ConsultarAreasOficinasParaAuditoriaCumplNormas
        ' The norms audit uses DsOficinaAuditoria where the controls audit uses DsEstudioOficina.
        Dim gestor As GestorGuiaCumplNormasSGR = GestorGuiaCumplNormasSGR.getInstance
        ' The office dataset comes back exactly as the norms-guide gestor returned it.
        Return gestor.ConsultarAreasOficinasParaAuditoriaCumplNormas(idPlanAuditoria, tipoAuditoria)
    End Function

    ''' <summary>
    ''' Writes the same DsOficinaAuditoria type that ConsultarAreasOficinasParaAuditoriaCumplNormas
    ''' returns, but through GestorOficinaAuditoria. No tipoAuditoria is passed on save.
    ''' </summary>
    Public Sub GuardarAreasOficinasParaAuditoriaCumplNormas(ByVal areaOficina As DsOficinaAuditoria) Implements IAuditoriaSGR.GuardarAreasOficinasParaAuditoriaCumplNormas
        ' The office-audit gestor also serves names, chapters, percentages and office findings in
        ' the norms audit.
        Dim gestor As GestorOficinaAuditoria = GestorOficinaAuditoria.getInstance
        ' The caller's dataset reference is what the gestor receives.
        gestor.GuardarAreasOficinasParaAuditoriaCumplNormas(areaOficina)
    End Sub

    ''' <summary>
    ''' Only forwards the caller's dataset, with its print selection already set.
    ''' </summary>
    Public Sub ActualizarSeleccionImprimirDeOficinaAudiotiraParaCumplimientoNormas(ByVal areaOficina As DsOficinaAuditoria) Implements IAuditoriaSGR.ActualizarSeleccionImprimirDeOficinaAudiotiraParaCumplimientoNormas
        ' Same office-audit gestor type as the office save.
        Dim gestor As GestorOficinaAuditoria = GestorOficinaAuditoria.getInstance
        ' Exceptions from the gestor propagate, because there is no Try block here.
        gestor.ActualizarSeleccionImprimirDeOficinaAudiotiraParaCumplimientoNormas(areaOficina)
    End Sub

    ''' <summary>
    ''' The norms guides are generated per plan and audit type, whereas the controls guides are
    ''' generated per study. Plan 7 with type 2 reaches the gestor as (7, 2).
    ''' </summary>
    Public Function GenerarGuiasCumplimientoNormasSGRSinResponder(ByVal idPlanAuditoria As Integer, ByVal tipoAuditoria As Integer) As DsGuiaGuiaCumplimientoNorma Implements IAuditoriaSGR.GenerarGuiasCumplimientoNormasSGRSinResponder
        ' The norms-guide gestor, the same type that listed the offices for this audit.
        Dim gestor As GestorGuiaCumplNormasSGR = GestorGuiaCumplNormasSGR.getInstance
        ' The blank guides return as DsGuiaGuiaCumplimientoNorma.
        Return gestor.GenerarGuiasCumplimientoNormasSGRSinResponder(idPlanAuditoria, tipoAuditoria)
    End Function

    ''' <summary>
    ''' The norms counterpart of ConsultarNombresAreaYOficinaParaAuditoria. It is keyed by
    ''' idOficinaAuditoria and served by GestorOficinaAuditoria.
    ''' </summary>
    Public Function ConsultarNombresAreaYOficinaParaAudCumplNormas(ByVal idOficinaAuditoria As Integer) As DsOficinaAuditoria Implements IAuditoriaSGR.ConsultarNombresAreaYOficinaParaAudCumplNormas
        ' The office-audit gestor, fetched fresh from getInstance.
        Dim gestor As GestorOficinaAuditoria = GestorOficinaAuditoria.getInstance
        ' One office id goes in, and the names come back in DsOficinaAuditoria.
        Return gestor.ConsultarNombresAreaYOficinaParaAudCumplNormas(idOficinaAuditoria)
    End Function

    ''' <summary>
    ''' Chapters take the place of threats in the norms audit. The norms query below takes the same
    ''' office id plus a chapter id.
    ''' </summary>
    Public Function ConsultarCapitulosDeGuiaPorOficinaParaAuditoriaCumplNormas(ByVal idOficinaAuditoria As Integer) As DsCapituloOficinaAuditoria Implements IAuditoriaSGR.ConsultarCapitulosDeGuiaPorOficinaParaAuditoriaCumplNormas
        ' The office-audit gestor lists the chapters, and the norms-guide gestor lists their
        ' norms.
        Dim gestor As GestorOficinaAuditoria = GestorOficinaAuditoria.getInstance
        ' The chapters return as DsCapituloOficinaAuditoria.
        Return gestor.ConsultarCapitulosDeGuiaPorOficinaParaAuditoriaCumplNormas(idOficinaAuditoria)
    End Function

    ''' <summary>
    ''' The order is office, then chapter. Both are Integer.
    ''' </summary>
    Public Function ConsultarNormasDeGuiaPorOficinaAndCapituloParaAuditoriaCumplNormas(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsGuiaGuiaCumplimientoNorma Implements IAuditoriaSGR.ConsultarNormasDeGuiaPorOficinaAndCapituloParaAuditoriaCumplNormas
        ' Norm rows come from the norms-guide gestor, not from the office-audit gestor that listed
        ' the chapters.
        Dim gestor As GestorGuiaCumplNormasSGR = GestorGuiaCumplNormasSGR.getInstance
        ' Office 12 with chapter 3 reaches the gestor as (12, 3).
        Return gestor.ConsultarNormasDeGuiaPorOficinaAndCapituloParaAuditoriaCumplNormas(idOficinaAuditoria, idCapitulo)
    End Function

    ''' <summary>
    ''' comentario is forwarded as given, with no null or empty handling here.
    ''' </summary>
    Public Sub GuardarRespuestaDePreguntaGuiaNorma(ByVal idGuia As Integer, ByVal idRespuestaEmpresa As Integer, ByVal comentario As String) Implements IAuditoriaSGR.GuardarRespuestaDePreguntaGuiaNorma
        ' Same norms-guide gestor type that generated the guides.
        Dim gestor As GestorGuiaCumplNormasSGR = GestorGuiaCumplNormasSGR.getInstance
        ' The guide, answer and comment pass in order. idRespuestaEmpresa is not checked here.
        gestor.GuardarRespuestaDePreguntaGuiaNorma(idGuia, idRespuestaEmpresa, comentario)
    End Sub

    ''' <summary>
    ''' Returns one guide row inside the full DsGuiaGuiaCumplimientoNorma type.
    ''' </summary>
    Public Function ConsultarFilaGuiaAuditoriaCumplNormaPoridGuia(ByVal idGuia As Integer) As DsGuiaGuiaCumplimientoNorma Implements IAuditoriaSGR.ConsultarFilaGuiaAuditoriaCumplNormaPoridGuia
        ' Single norm guide rows are read through the norms-guide gestor.
        Dim gestor As GestorGuiaCumplNormasSGR = GestorGuiaCumplNormasSGR.getInstance
        ' The guide id is the only key.
        Return gestor.ConsultarFilaGuiaAuditoriaCumplNormaPoridGuia(idGuia)
    End Function

    ''' <summary>
    ''' Uses the same reason gestor type as the controls version, with the guide id first and the
    ''' plan second, but calls a separate gestor method for the norms audit.
    ''' </summary>
    Public Function ConsultarMotivosPorIdGuiaAndIdPlanAuditoriaParaCumplNormas(ByVal idGuia As Integer, ByVal idPlanAuditoria As Integer) As DsMotivoIncumplimientoSgr Implements IAuditoriaSGR.ConsultarMotivosPorIdGuiaAndIdPlanAuditoriaParaCumplNormas
        ' The reason gestor, shared by both audits.
        Dim gestor As GestorMotivoIncumplimientoSGR = GestorMotivoIncumplimientoSGR.getInstance
        ' Guide 20 in plan 7 reaches the gestor as (20, 7).
        Return gestor.ConsultarMotivosPorIdGuiaAndIdPlanAuditoriaParaCumplNormas(idGuia, idPlanAuditoria)
    End Function

    ''' <summary>
    ''' The dataset reference is forwarded unchanged. Its rows are handled entirely by the
    ''' gestor.
    ''' </summary>
    Public Sub GuardarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormas(ByVal dsMotivo As DsMotivoIncumplimientoSgr) Implements IAuditoriaSGR.GuardarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormas
        ' Same reason gestor type as the reason query above.
        Dim gestor As GestorMotivoIncumplimientoSGR = GestorMotivoIncumplimientoSGR.getInstance
        ' Nothing is returned, and exceptions propagate to the caller.
        gestor.GuardarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormas(dsMotivo)
    End Sub

    ''' <summary>
    ''' Bulk save of one chapter's evaluated norms, in contrast to
    ''' GuardarRespuestaDePreguntaGuiaNorma, which saves one answer. Both go to
    ''' GestorGuiaCumplNormasSGR.
    ''' </summary>
    Public Sub GuardarEvaluacionAuditoriaCumplNormasPorCapituloParaSGR(ByVal dsGuiaNorma As DsGuiaGuiaCumplimientoNorma) Implements IAuditoriaSGR.GuardarEvaluacionAuditoriaCumplNormasPorCapituloParaSGR
        ' The norms-guide gestor again.
        Dim gestor As GestorGuiaCumplNormasSGR = GestorGuiaCumplNormasSGR.getInstance
        ' The dataset is passed by reference, and an empty one is forwarded as well.
        gestor.GuardarEvaluacionAuditoriaCumplNormasPorCapituloParaSGR(dsGuiaNorma)
    End Sub

    ''' <summary>
    ''' Keyed by plan, whereas the controls report GenerarReporteGuiasCumplControlesDiligenciada is
    ''' keyed by study. Callers switching between the two audits must pass a different id.
    ''' </summary>
    Public Function GenerarReporteGuiasCumplNormasDiligenciada(ByVal idPlanAuditoria As Integer) As DsGuiaGuiaCumplimientoNorma Implements IAuditoriaSGR.GenerarReporteGuiasCumplNormasDiligenciada
        ' Same norms-guide gestor type that generated the blank guides.
        Dim gestor As GestorGuiaCumplNormasSGR = GestorGuiaCumplNormasSGR.getInstance
        ' The report returns in DsGuiaGuiaCumplimientoNorma, the type of the blank guides.
        Return gestor.GenerarReporteGuiasCumplNormasDiligenciada(idPlanAuditoria)
    End Function

    ''' <summary>
    ''' The count comes straight from the gestor, without mapping or a default.
    ''' </summary>
    Public Function ConsultarNumeroVecesDeMotivoIncNormaEnOficina(ByVal idOficinaAuditoria As Integer, ByVal idMotivoIncumplimientoSgr As Integer) As Integer Implements IAuditoriaSGR.ConsultarNumeroVecesDeMotivoIncNormaEnOficina
        ' The reason gestor owns the counters for both audits.
        Dim gestor As GestorMotivoIncumplimientoSGR = GestorMotivoIncumplimientoSGR.getInstance
        ' The order is office, then reason. (12, 11) asks the gestor for the count of reason 11 in
        ' office 12.
        Return gestor.ConsultarNumeroVecesDeMotivoIncNormaEnOficina(idOficinaAuditoria, idMotivoIncumplimientoSgr)
    End Function

#Region "Desarrollar Hallazgos de la Auditoria"

    ''' <summary>
    ''' As in the controls audit, idUsuario is forwarded after the plan id without being used here.
    ''' </summary>
    Public Function ConsultarAreasOficinasParaDesarrolloHallazgosAuditoriaCumplNormas(ByVal idPlanAuditoria As Integer, ByVal idUsuario As Integer) As DsOficinaAuditoria Implements IAuditoriaSGR.ConsultarAreasOficinasParaDesarrolloHallazgosAuditoriaCumplNormas
        ' The office-audit gestor, not the norms-guide gestor used for the planning office list.
        Dim gestor As GestorOficinaAuditoria = GestorOficinaAuditoria.getInstance
        ' Plan 7 with user 4 reaches the gestor as (7, 4).
        Return gestor.ConsultarAreasOficinasParaDesarrolloHallazgosAuditoriaCumplNormas(idPlanAuditoria, idUsuario)
    End Function

    ''' <summary>
    ''' The order is office, then plan, which is the reverse of the preceding query. (12, 7) means
    ''' office 12 in plan 7.
    ''' </summary>
    Public Function ConsultarCumplimientoNormasDeCapituloPorOficina(ByVal idOficinaAuditoria As Integer, ByVal idPlanAuditoria As Integer) As DsCapituloOficinaAuditoria Implements IAuditoriaSGR.ConsultarCumplimientoNormasDeCapituloPorOficina
        ' Same office-audit gestor type.
        Dim gestor As GestorOficinaAuditoria = GestorOficinaAuditoria.getInstance
        ' Chapter compliance returns as DsCapituloOficinaAuditoria, the same type as the chapter
        ' list.
        Return gestor.ConsultarCumplimientoNormasDeCapituloPorOficina(idOficinaAuditoria, idPlanAuditoria)
    End Function

    ''' <summary>
    ''' Findings by chapter come from GestorHallazgoNorma, whereas the controls audit lists findings
    ''' per threat through the office-study gestor.
    ''' </summary>
    Public Function ConsultarHallazgosAuditoriaPorCapitulo(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsHallazgoCumplimientoNorma Implements IAuditoriaSGR.ConsultarHallazgosAuditoriaPorCapitulo
        ' The norms finding gestor, used for finding reads, saves and the norms report.
        Dim gestor As GestorHallazgoNorma = GestorHallazgoNorma.getInstance()
        ' Office 12 with chapter 3 reaches the gestor as (12, 3).
        Return gestor.ConsultarHallazgosAuditoriaPorCapitulo(idOficinaAuditoria, idCapitulo)
    End Function

    ''' <summary>
    ''' Turns one chapter-office record into its office and chapter ids. This helps callers that
    ''' hold only idCapituloOficinaAuditoria.
    ''' </summary>
    Public Function ConsultarIdentificadoresOficinaAndCapitulo(ByVal idCapituloOficinaAuditoria As Integer) As DsCapituloOficinaAuditoria Implements IAuditoriaSGR.ConsultarIdentificadoresOficinaAndCapitulo
        ' The office-audit gestor, with getInstance written with parentheses here.
        Dim gestor As GestorOficinaAuditoria = GestorOficinaAuditoria.getInstance()
        ' The single chapter-office id goes in, and both ids come back in one dataset row set.
        Return gestor.ConsultarIdentificadoresOficinaAndCapitulo(idCapituloOficinaAuditoria)
    End Function

    ''' <summary>
    ''' Returns one finding inside the full DsHallazgoCumplimientoNorma type.
    ''' </summary>
    Public Function ConsultarHallazgoAuditoriaCumplimientoNormaPorId(ByVal idHallazgoCumplimientoNorma As Integer) As DsHallazgoCumplimientoNorma Implements IAuditoriaSGR.ConsultarHallazgoAuditoriaCumplimientoNormaPorId
        ' Same norms finding gestor type.
        Dim gestor As GestorHallazgoNorma = GestorHallazgoNorma.getInstance()
        ' The finding id is the only key.
        Return gestor.ConsultarHallazgoAuditoriaCumplimientoNormaPorId(idHallazgoCumplimientoNorma)
    End Function

    ''' <summary>
    ''' The Integer from the gestor is returned as is.
    ''' </summary>
    Public Function GuardarHallazgoAuditoriaCumplimientoNormas(ByVal hallazgo As DsHallazgoCumplimientoNorma) As Integer Implements IAuditoriaSGR.GuardarHallazgoAuditoriaCumplimientoNormas
        ' Same norms finding gestor type as the read above.
        Dim gestor As GestorHallazgoNorma = GestorHallazgoNorma.getInstance()
        ' The caller's dataset reference is what the gestor receives.
        Return gestor.GuardarHallazgoAuditoriaCumplimientoNormas(hallazgo)
    End Function

#Region "Analizar hallazgo"

    ''' <summary>
    ''' Unlike the controls version, which takes a finding id and a threat-study id, this one takes
    ''' the office and then the chapter, with no finding id.
    ''' </summary>
    Public Function ConsultarCausasDeHallazgoPorCapituloAndOficina(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsMotivoIncumplimientoSgr Implements IAuditoriaSGR.ConsultarCausasDeHallazgoPorCapituloAndOficina
        ' The reason gestor again, shared with the controls audit.
        Dim gestor As GestorMotivoIncumplimientoSGR = GestorMotivoIncumplimientoSGR.getInstance()
        ' Office 12 with chapter 3 reaches the gestor as (12, 3).
        Return gestor.ConsultarCausasDeHallazgoPorCapituloAndOficina(idOficinaAuditoria, idCapitulo)
    End Function

    ''' <summary>
    ''' Returns the gestor's Integer without looking at it.
    ''' </summary>
    Public Function GuardarAnalisisHallazgoAuditoriaCumplimientoNormas(ByVal hallazgo As DsHallazgoCumplimientoNorma) As Integer Implements IAuditoriaSGR.GuardarAnalisisHallazgoAuditoriaCumplimientoNormas
        ' Same norms finding gestor type as the finding save.
        Dim gestor As GestorHallazgoNorma = GestorHallazgoNorma.getInstance()
        ' The analysis dataset goes over by reference.
        Return gestor.GuardarAnalisisHallazgoAuditoriaCumplimientoNormas(hallazgo)
    End Function

    ''' <summary>
    ''' The order is reason, office, chapter. All three are Integer, so a wrong order still
    ''' compiles.
    ''' </summary>
    Public Function ConsultarNormasAsociadasCausaIncumpliemiento(ByVal idMotivoIncumplimientoSgr As Integer, ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As DsGuiaGuiaCumplimientoNorma Implements IAuditoriaSGR.ConsultarNormasAsociadasCausaIncumpliemiento
        ' The reason gestor returns norm rows here, in DsGuiaGuiaCumplimientoNorma.
        Dim gestor As GestorMotivoIncumplimientoSGR = GestorMotivoIncumplimientoSGR.getInstance()
        ' Reason 5, office 12 and chapter 3 reach the gestor as (5, 12, 3).
        Return gestor.ConsultarNormasAsociadasCausaIncumpliemiento(idMotivoIncumplimientoSgr, idOficinaAuditoria, idCapitulo)
    End Function

#End Region

#Region "Validar hallazgo"

    ''' <summary>
    ''' Returns the gestor's Integer, while the controls counterpart is a Sub with no result.
    ''' </summary>
    Public Function GuardarValidacionHallazgoAuditoriaCumplimientoNormas(ByVal hallazgo As DsHallazgoCumplimientoNorma) As Integer Implements IAuditoriaSGR.GuardarValidacionHallazgoAuditoriaCumplimientoNormas
        ' Same norms finding gestor type as the analysis save.
        Dim gestor As GestorHallazgoNorma = GestorHallazgoNorma.getInstance()
        ' The Integer is returned without being read.
        Return gestor.GuardarValidacionHallazgoAuditoriaCumplimientoNormas(hallazgo)
    End Function

#End Region

#Region "Consultar Hallazgos por Areas"

    ''' <summary>
    ''' The return type is fully qualified with its namespace. That qualification is part of the
    ''' interface signature this member has to match.
    ''' </summary>
    Public Function ConsultarPorcentajeCumplimientoNormasPorAreas(ByVal idPlanAuditoria As Integer) As Com.Alvozo.LogicaNegocio.DsAreaAuditoria Implements IAuditoriaSGR.ConsultarPorcentajeCumplimientoNormasPorAreas
        ' Area percentages for the norms audit come from the office-audit gestor, not from a
        ' dedicated area gestor as in the controls audit.
        Dim gestor As GestorOficinaAuditoria = GestorOficinaAuditoria.getInstance
        ' The plan id is the only key.
        Return gestor.ConsultarPorcentajeCumplimientoNormasPorAreas(idPlanAuditoria)
    End Function

    ''' <summary>
    ''' Area findings for the norms audit come from GestorOficinaAuditoria. The order is area, then
    ''' plan, as in the controls version.
    ''' </summary>
    Public Function ConsultarHallazgosCumplNormasPorArea(ByVal idArea As Integer, ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoNorma Implements IAuditoriaSGR.ConsultarHallazgosCumplNormasPorArea
        ' Same office-audit gestor type.
        Dim gestor As GestorOficinaAuditoria = GestorOficinaAuditoria.getInstance
        ' Area 2 in plan 7 reaches the gestor as (2, 7).
        Return gestor.ConsultarHallazgosCumplNormasPorArea(idArea, idPlanAuditoria)
    End Function

#End Region

#Region "Consultar Hallazgos por Oficinas"

    ''' <summary>
    ''' Takes the plan first and the area second, matching the controls office-percentage query.
    ''' </summary>
    Public Function ConsultarPorcentajeCumplimientoNormasPorOficinas(ByVal idPlanAuditoria As Integer, ByVal idArea As Integer) As DsOficinaAuditoria Implements IAuditoriaSGR.ConsultarPorcentajeCumplimientoNormasPorOficinas
        ' The office-audit gestor again.
        Dim gestor As GestorOficinaAuditoria = GestorOficinaAuditoria.getInstance
        ' Plan 7 with area 2 reaches the gestor as (7, 2).
        Return gestor.ConsultarPorcentajeCumplimientoNormasPorOficinas(idPlanAuditoria, idArea)
    End Function

    ''' <summary>
    ''' Takes idOficina and the plan, not idOficinaAuditoria like the other norms office
    ''' queries.
    ''' </summary>
    Public Function ConsultarHallazgosCumplNormasPorOficina(ByVal idOficina As Integer, ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoNorma Implements IAuditoriaSGR.ConsultarHallazgosCumplNormasPorOficina
        ' Same office-audit gestor type as the percentages.
        Dim gestor As GestorOficinaAuditoria = GestorOficinaAuditoria.getInstance
        ' Office 12 in plan 7 reaches the gestor as (12, 7).
        Return gestor.ConsultarHallazgosCumplNormasPorOficina(idOficina, idPlanAuditoria)
    End Function

#End Region

#End Region

#Region "Consultar Informe de Auditoria de Cumplimiento de Normas"

#Region "Consultar Informe de Auditoria Tres Columnas"

    ''' <summary>
    ''' Keyed by plan like the controls report, but served by GestorHallazgoNorma and returned as
    ''' DsHallazgoCumplimientoNorma.
    ''' </summary>
    Public Function ConsultarInformeAuditoriaTresColumnasParaCumplNormas(ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoNorma Implements IAuditoriaSGR.ConsultarInformeAuditoriaTresColumnasParaCumplNormas
        ' The norms finding gestor, fetched fresh from getInstance.
        Dim gestor As GestorHallazgoNorma = GestorHallazgoNorma.getInstance()
        ' The plan id alone selects the whole report.
        Return gestor.ConsultarInformeAuditoriaTresColumnasParaCumplNormas(idPlanAuditoria)
    End Function

#End Region

#End Region

#End Region

#Region "Objetivo 8 : Generar Plan de Mejoramiento de resultados de Auditoria"

#Region "Revisar Capitulos con PE no Apropiada en Auditoria Actual"

    ''' <summary>
    ''' Takes a company id ahead of the plan, unlike the Objetivo 7 members, which take no company.
    ''' Returns DsCapitulo through GestorOficinaAuditoria.
    ''' </summary>
    Function ConsultarPEdeCapitulosEnAuditoriaActual(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo Implements IAuditoriaSGR.ConsultarPEdeCapitulosEnAuditoriaActual
        ' Same office-audit gestor type used during the norms audit.
        Dim gestor As GestorOficinaAuditoria = GestorOficinaAuditoria.getInstance
        ' Company 3 with plan 7 reaches the gestor as (3, 7).
        Return gestor.ConsultarPEdeCapitulosEnAuditoriaActual(idEmpresa, idPlanAuditoria)
    End Function

#End Region

#Region "Plan de Tratamiento de Capitulos"

#Region "Actualizar Plan de Tratamiento (Incluir Capitulos en PM Audirtoria)"

    ''' <summary>
    ''' The order is chapter, then plan. The result is a DsPlanMejoramientoAuditoria dataset,
    ''' not a Boolean.
    ''' </summary>
    Public Function ConsultarExistenciaDeCapituloEnPlanMejoramientoAuditoria(ByVal idCapitulo As Integer, ByVal idPlanAuditoria As Integer) As DsPlanMejoramientoAuditoria Implements IAuditoriaSGR.ConsultarExistenciaDeCapituloEnPlanMejoramientoAuditoria
        ' The improvement-plan gestor type, which serves most members of Objetivo 8.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' Chapter 15 in plan 7 reaches the gestor as (15, 7).
        Return gestor.ConsultarExistenciaDeCapituloEnPlanMejoramientoAuditoria(idCapitulo, idPlanAuditoria)
    End Function

    ''' <summary>
    ''' Removes by the per-chapter improvement plan id together with the company id, in that order.
    ''' Both are Integer.
    ''' </summary>
    Public Sub EliminarCapituloEnPlanMejoramientoAuditoria(ByVal idPlanMejoramientoAuditoria As Integer, ByVal idEmpresa As Integer) Implements IAuditoriaSGR.EliminarCapituloEnPlanMejoramientoAuditoria
        ' Same improvement-plan gestor type as the existence check.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' Nothing is returned, and a failing delete surfaces as an exception from the gestor.
        gestor.EliminarCapituloEnPlanMejoramientoAuditoria(idPlanMejoramientoAuditoria, idEmpresa)
    End Sub

    ''' <summary>
    ''' Adds a chapter using the company, plan and chapter ids, in that order. (3, 7, 15) reaches
    ''' the gestor as (3, 7, 15). Nothing here calls
    ''' ConsultarExistenciaDeCapituloEnPlanMejoramientoAuditoria first, so any duplicate check lies
    ''' with the gestor or the caller.
    ''' </summary>
    Public Sub AdicionarCapituloEnPlanMejoramientoAuditoria(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer, ByVal idCapitulo As Integer) Implements IAuditoriaSGR.AdicionarCapituloEnPlanMejoramientoAuditoria
        ' Same improvement-plan gestor type.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' The three ids are forwarded without any check.
        gestor.AdicionarCapituloEnPlanMejoramientoAuditoria(idEmpresa, idPlanAuditoria, idCapitulo)
    End Sub

#End Region

#Region "Planear Plan de Mejoramiento Auditoria"
    'Objetivo: verificar si la auditoria CumplNormas tiene un plan de mejoramiento
    Public Function ConsultarExistenciaPlanMejoramientoAuditoriaParaCumplNormas(ByVal idPlanAuditoria As Integer) As DsPlanMejoramientoAuditoria Implements IAuditoriaSGR.ConsultarExistenciaPlanMejoramientoAuditoriaParaCumplNormas
        ' The result is the dataset from the gestor. Callers decide existence from its
        ' contents.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' The plan id alone is forwarded.
        Return gestor.ConsultarExistenciaPlanMejoramientoAuditoriaParaCumplNormas(idPlanAuditoria)
    End Function

    'Objetivo: lista los capítulos que requieren plan de tratamiento CumplNormas en Plan de Mejoramiento Auditoria
    Public Function ConsultarCapitulosQueRequierenPlanMejAudCumplNormas(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo Implements IAuditoriaSGR.ConsultarCapitulosQueRequierenPlanMejAudCumplNormas
        ' Same improvement-plan gestor type.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' Company 3 with plan 7 reaches the gestor as (3, 7).
        Return gestor.ConsultarCapitulosQueRequierenPlanMejAudCumplNormas(idEmpresa, idPlanAuditoria)
    End Function

    'Objetivo: consulta las acciones de tratamiento asociadas a un Capítulo
    Public Function ConsultarAccionesDeMejoramientoAsociadasCapitulo(ByVal idPlanMejoramientoAuditoria As Integer) As DsAccionMejoramientoCapitulo Implements IAuditoriaSGR.ConsultarAccionesDeMejoramientoAsociadasCapitulo
        ' Keyed by the per-chapter improvement plan id.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' The actions come back in DsAccionMejoramientoCapitulo.
        Return gestor.ConsultarAccionesDeMejoramientoAsociadasCapitulo(idPlanMejoramientoAuditoria)
    End Function

    'Objetivo: consulta la acción de mejoramiento Cump normas por Id
    Public Function ConsultaAccionMejoramientoCumplNormaPorId(ByVal idAccionMejoramientoAuditoria As Integer) As DsAccionMejoramientoCapitulo Implements IAuditoriaSGR.ConsultaAccionMejoramientoCumplNormaPorId
        ' Returns one action inside the full DsAccionMejoramientoCapitulo type.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' The action id is the only key.
        Return gestor.ConsultaAccionMejoramientoCumplNormaPorId(idAccionMejoramientoAuditoria)
    End Function

    'Objetivo: Guarda una Accion de mejoramiento para Auditoria de Cumplimiento de normas del SGR
    Public Function GuardarAccionMejoramientoAuditoriaParaCumplNormas(ByVal accionMejoramiento As DsAccionMejoramientoCapitulo) As Integer Implements IAuditoriaSGR.GuardarAccionMejoramientoAuditoriaParaCumplNormas
        ' Returns the gestor's Integer unchanged.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' The caller's dataset reference goes to the gestor.
        Return gestor.GuardarAccionMejoramientoAuditoriaParaCumplNormas(accionMejoramiento)
    End Function

    'Objetivo: consulta los incumplimientos asociados a las oficinas de un capítulo de la auditoria actual
    Public Function ConsultarIncumplimientosPorCapituloAndAuditoriaCumplNormas(ByVal idCapitulo As Integer, ByVal idPlanAuditoria As Integer) As DsMotivoIncumplimientoSgr Implements IAuditoriaSGR.ConsultarIncumplimientosPorCapituloAndAuditoriaCumplNormas
        ' Noncompliance per chapter comes from the reason gestor, while the rest of this region
        ' uses the improvement-plan gestor.
        Dim gestor As GestorMotivoIncumplimientoSGR = GestorMotivoIncumplimientoSGR.getInstance
        ' The order is chapter, then plan. (15, 7) means chapter 15 in plan 7.
        Return gestor.ConsultarIncumplimientosPorCapituloAndAuditoriaCumplNormas(idCapitulo, idPlanAuditoria)
    End Function

    ''' <summary>
    ''' This chapter gestor comes from the GestorPlaneacionAuditoria namespace, so it is written
    ''' qualified.
    ''' </summary>
    Public Function ConsultarDatosCapituloPorIdPlanMejoramientoAuditoria(ByVal idPlanMejoramientoAuditoria As Integer) As DsCapitulo Implements IAuditoriaSGR.ConsultarDatosCapituloPorIdPlanMejoramientoAuditoria
        ' This is the only use of the chapter gestor in this class.
        Dim gestor As GestorPlaneacionAuditoria.GestorCapitulo = GestorPlaneacionAuditoria.GestorCapitulo.getInstance
        ' The per-chapter improvement plan id goes in, and the chapter data returns as DsCapitulo.
        Return gestor.ConsultarDatosCapituloPorIdPlanMejoramientoAuditoria(idPlanMejoramientoAuditoria)
    End Function

#End Region

#End Region

#Region "Ejecución y Seguimiento del plan de mejoramiento (Nuevo)"

#Region "Planear el seguimiento de tratamientos por capítulo"

    ''' <summary>
    ''' Keyed only by company. It covers actions from every plan of that company.
    ''' </summary>
    Public Function ConsultarAccionesDeMejoramientoPorEmpresaParaCumplNormas(ByVal idEmpresa As Integer) As DsAccionMejoramientoCapitulo Implements IAuditoriaSGR.ConsultarAccionesDeMejoramientoPorEmpresaParaCumplNormas
        ' The improvement-plan gestor again.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' Only the company id travels, so the plan is not narrowed at this layer.
        Return gestor.ConsultarAccionesDeMejoramientoPorEmpresaParaCumplNormas(idEmpresa)
    End Function

    'Objetivo: lista los capítulos que requieren plan de seguimiento CumplNormas en Plan de Mejoramiento Auditoria
    Public Function ConsultarCapitulosParaPlaneacionSeguimientoAuditoriaCumplNormas(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo Implements IAuditoriaSGR.ConsultarCapitulosParaPlaneacionSeguimientoAuditoriaCumplNormas
        ' The order is company, then plan.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' Company 3 with plan 7 reaches the gestor as (3, 7).
        Return gestor.ConsultarCapitulosParaPlaneacionSeguimientoAuditoriaCumplNormas(idEmpresa, idPlanAuditoria)
    End Function

    ''' <summary>
    ''' Reminders have their own gestor, GestorRecordatorioAuditoria. It also reads, saves and
    ''' deletes single reminders and handles the staff they alert.
    ''' </summary>
    Public Function ConsultarRecordatoriosAsociadosAccionMejoramientoCumplNormas(ByVal idAccionMejoramientoAuditoria As Integer) As DsRecordatorioAuditoria Implements IAuditoriaSGR.ConsultarRecordatoriosAsociadosAccionMejoramientoCumplNormas
        ' The reminder gestor, fetched fresh from getInstance.
        Dim gestor As GestorRecordatorioAuditoria = GestorRecordatorioAuditoria.getInstance
        ' The action id is the only key.
        Return gestor.ConsultarRecordatoriosAsociadosAccionMejoramientoCumplNormas(idAccionMejoramientoAuditoria)
    End Function

    ''' <summary>
    ''' Saves the follow-up planning fields of an action and returns nothing.
    ''' </summary>
    Public Sub GuardarPlaneacionSeguimientoAccionMejoramientoCumplNorma(ByVal accionMejoramiento As DsAccionMejoramientoCapitulo) Implements IAuditoriaSGR.GuardarPlaneacionSeguimientoAccionMejoramientoCumplNorma
        ' Planning fields are saved through the improvement-plan gestor, not the reminder gestor.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' The caller's dataset reference is passed on.
        gestor.GuardarPlaneacionSeguimientoAccionMejoramientoCumplNorma(accionMejoramiento)
    End Sub

    ''' <summary>
    ''' Deletes by reminder id alone. Nothing here checks which action the reminder belongs to.
    ''' </summary>
    Public Sub EliminarRecordatorioAccionMejCumplNormas(ByVal idRecordatorioAuditoria As Integer) Implements IAuditoriaSGR.EliminarRecordatorioAccionMejCumplNormas
        ' The reminder gestor.
        Dim gestor As GestorRecordatorioAuditoria = GestorRecordatorioAuditoria.getInstance
        ' Exceptions from the delete propagate, since there is no Try block here.
        gestor.EliminarRecordatorioAccionMejCumplNormas(idRecordatorioAuditoria)
    End Sub

    ''' <summary>
    ''' Returns one reminder inside DsRecordatorioAuditoria.
    ''' </summary>
    Public Function ConsultarRecordatorioAuditoriaCumplNormasPorId(ByVal idRecordatorioAuditoria As Integer) As DsRecordatorioAuditoria Implements IAuditoriaSGR.ConsultarRecordatorioAuditoriaCumplNormasPorId
        ' Same reminder gestor type.
        Dim gestor As GestorRecordatorioAuditoria = GestorRecordatorioAuditoria.getInstance
        ' The reminder id is the only key.
        Return gestor.ConsultarRecordatorioAuditoriaCumplNormasPorId(idRecordatorioAuditoria)
    End Function


    ''' <summary>
    ''' The alerted staff come back in DsRecordatorioAuditoria, the same type as the reminder
    ''' itself.
    ''' </summary>
    Public Function ConsultarFuncionariosAlertadosPorRecordatorioAccionMejCumplNormas(ByVal idRecordatorioAuditoria As Integer) As DsRecordatorioAuditoria Implements IAuditoriaSGR.ConsultarFuncionariosAlertadosPorRecordatorioAccionMejCumplNormas
        ' The reminder gestor again.
        Dim gestor As GestorRecordatorioAuditoria = GestorRecordatorioAuditoria.getInstance
        ' The reminder id selects the alerted staff.
        Return gestor.ConsultarFuncionariosAlertadosPorRecordatorioAccionMejCumplNormas(idRecordatorioAuditoria)
    End Function

    ''' <summary>
    ''' Returns the gestor's Integer unchanged.
    ''' </summary>
    Public Function GuardarRecordatorioAudCumplNorma(ByVal recordatorio As DsRecordatorioAuditoria) As Integer Implements IAuditoriaSGR.GuardarRecordatorioAudCumplNorma
        ' Same reminder gestor type as the reads above.
        Dim gestor As GestorRecordatorioAuditoria = GestorRecordatorioAuditoria.getInstance
        ' The reminder dataset goes over by reference.
        Return gestor.GuardarRecordatorioAudCumplNorma(recordatorio)
    End Function

    ''' <summary>
    ''' Staff alerts use DsRecordatorioAuditoria too, and this returns nothing.
    ''' </summary>
    Public Sub GuardarFuncionariosAlertadosEnAudCumplNormas(ByVal funcionarioAlertado As DsRecordatorioAuditoria) Implements IAuditoriaSGR.GuardarFuncionariosAlertadosEnAudCumplNormas
        ' The reminder gestor.
        Dim gestor As GestorRecordatorioAuditoria = GestorRecordatorioAuditoria.getInstance
        ' The caller's dataset is forwarded without row checks.
        gestor.GuardarFuncionariosAlertadosEnAudCumplNormas(funcionarioAlertado)
    End Sub

#End Region

#Region "Ejecutar y dar seguimiento al plan por capítulo"

    'Objetivo: lista los capítulos para seguimiento de eficacia CumplNormas 
    Public Function ConsultarCapitulosParaEjecucionSeguimientoAudCimplNormas(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo Implements IAuditoriaSGR.ConsultarCapitulosParaEjecucionSeguimientoAudCimplNormas
        ' The improvement-plan gestor.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' Company 3 with plan 7 reaches the gestor as (3, 7).
        Return gestor.ConsultarCapitulosParaEjecucionSeguimientoAudCimplNormas(idEmpresa, idPlanAuditoria)
    End Function

    ''' <summary>
    ''' Saves chapter effectiveness from a DsPlanMejoramientoAuditoria and returns nothing.
    ''' </summary>
    Public Sub GuardarEfectividadAccionesPorCapituloEnEjecucionCumplNormas(ByVal efectividadAcciones As DsPlanMejoramientoAuditoria) Implements IAuditoriaSGR.GuardarEfectividadAccionesPorCapituloEnEjecucionCumplNormas
        ' Same improvement-plan gestor type.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' The dataset is passed by reference, and exceptions propagate.
        gestor.GuardarEfectividadAccionesPorCapituloEnEjecucionCumplNormas(efectividadAcciones)
    End Sub

#End Region

#Region "Ejecutar y dar seguimiento al plan de mejoramiento de las oficinas con PE no aceptable"

    ''' <summary>
    ''' The state id and the comment are forwarded as given. The comment may be Nothing or empty
    ''' at this layer.
    ''' </summary>
    Public Sub GuardarEstadoDeAccionMejoramiento(ByVal idAccionMejoramientoAuditoria As Integer, ByVal idEstadoAccion As Integer, ByVal comentario As String) Implements IAuditoriaSGR.GuardarEstadoDeAccionMejoramiento
        ' State changes of an action go through the improvement-plan gestor, not the state-reason
        ' gestor below.
        Dim gestor As GestorPlanMejoramientoAuditoria = GestorPlanMejoramientoAuditoria.getInstance
        ' The action, state and comment pass in that order.
        gestor.GuardarEstadoDeAccionMejoramiento(idAccionMejoramientoAuditoria, idEstadoAccion, comentario)
    End Sub

#Region "Ejecutar y dar seguimiento al plan de mejoramiento de Auditoria"

    ''' <summary>
    ''' Lists the state reasons for one improvement action.
    ''' </summary>
    Public Function ConsultarMotivosDeEstadoPorAccionMejoramientoParaCumplNormas(ByVal idAccionMejoramientoAuditoria As Integer) As DsMotivoEstadoAccionAuditoria Implements IAuditoriaSGR.ConsultarMotivosDeEstadoPorAccionMejoramientoParaCumplNormas
        ' The state-reason gestor serves the six members of this region.
        Dim gestor As GestorMotivoEstadoAccionAuditoria = GestorMotivoEstadoAccionAuditoria.getInstance
        ' The action id is the only key.
        Return gestor.ConsultarMotivosDeEstadoPorAccionMejoramientoParaCumplNormas(idAccionMejoramientoAuditoria)
    End Function

    ''' <summary>
    ''' Deletes by reason id alone.
    ''' </summary>
    Public Sub EliminarMotivoEstadoAccionMejCumplNormas(ByVal idMotivoEstadoAccionAuditoria As Integer) Implements IAuditoriaSGR.EliminarMotivoEstadoAccionMejCumplNormas
        ' Same state-reason gestor type.
        Dim gestor As GestorMotivoEstadoAccionAuditoria = GestorMotivoEstadoAccionAuditoria.getInstance
        ' Nothing is returned.
        gestor.EliminarMotivoEstadoAccionMejCumplNormas(idMotivoEstadoAccionAuditoria)
    End Sub

    ''' <summary>
    ''' Returns one reason inside DsMotivoEstadoAccionAuditoria.
    ''' </summary>
    Public Function ConsultaMotivoEstadoAccionMejCumplNormasPorId(ByVal idMotivoEstadoAccionAuditoria As Integer) As DsMotivoEstadoAccionAuditoria Implements IAuditoriaSGR.ConsultaMotivoEstadoAccionMejCumplNormasPorId
        ' The state-reason gestor again.
        Dim gestor As GestorMotivoEstadoAccionAuditoria = GestorMotivoEstadoAccionAuditoria.getInstance
        ' The reason id is the only key.
        Return gestor.ConsultaMotivoEstadoAccionMejCumplNormasPorId(idMotivoEstadoAccionAuditoria)
    End Function

    ''' <summary>
    ''' Saves the reason dataset and returns nothing.
    ''' </summary>
    Public Sub GuardarMotivoEstadoAccionMejCumplNormas(ByVal motivoEstado As DsMotivoEstadoAccionAuditoria) Implements IAuditoriaSGR.GuardarMotivoEstadoAccionMejCumplNormas
        ' Same state-reason gestor type.
        Dim gestor As GestorMotivoEstadoAccionAuditoria = GestorMotivoEstadoAccionAuditoria.getInstance
        ' The caller's dataset reference is passed on.
        gestor.GuardarMotivoEstadoAccionMejCumplNormas(motivoEstado)
    End Sub

    ''' <summary>
    ''' Forwards the caller's dataset, with the selected state already set.
    ''' </summary>
    Public Sub GuardarSeleccionEstadoAccionParaCumplNormas(ByVal dsMotivoEstado As DsMotivoEstadoAccionAuditoria) Implements IAuditoriaSGR.GuardarSeleccionEstadoAccionParaCumplNormas
        ' The state-reason gestor.
        Dim gestor As GestorMotivoEstadoAccionAuditoria = GestorMotivoEstadoAccionAuditoria.getInstance
        ' Exceptions from the gestor reach the caller.
        gestor.GuardarSeleccionEstadoAccionParaCumplNormas(dsMotivoEstado)
    End Sub

    ''' <summary>
    ''' The order is state, then plan. The count comes straight from the gestor.
    ''' </summary>
    Public Function ConsultarNumeroAccionesMejoramientoPorIdEstadoAccionParaCumplNormas(ByVal idEstadoAccion As Integer, ByVal idPlanAuditoria As Integer) As Integer Implements IAuditoriaSGR.ConsultarNumeroAccionesMejoramientoPorIdEstadoAccionParaCumplNormas
        ' The count comes from the state-reason gestor, not from the improvement-plan gestor.
        Dim gestor As GestorMotivoEstadoAccionAuditoria = GestorMotivoEstadoAccionAuditoria.getInstance
        ' State 2 in plan 7 reaches the gestor as (2, 7).
        Return gestor.ConsultarNumeroAccionesMejoramientoPorIdEstadoAccionParaCumplNormas(idEstadoAccion, idPlanAuditoria)
    End Function

#End Region

#End Region

#End Region

#End Region

End Class
