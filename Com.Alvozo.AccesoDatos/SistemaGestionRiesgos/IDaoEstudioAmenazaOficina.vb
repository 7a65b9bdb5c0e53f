' Declares the data-access contract for linking a study's threat-area records to offices, in two
' parallel sets. One set is keyed by monitoring (idEstudioOficina, idMonitoreo); the other is
' keyed by control-compliance audit (idEstudioOficinaAuditoria, idPlanAuditoria). Each set has a
' Guardar function that builds a link from a TblEstudioAmenazaAreaRow on the caller's IDataBase
' and returns an Integer. Each also has lookups by office or by threat-area, plus a GuardarPEyRR
' Sub.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    Public Interface IDaoEstudioAmenazaOficina

        Function GuardarRelacionAmenazaOficina(ByVal idEstudioOficina As Integer, _
                                               ByVal filaAmenaza As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow, _
                                               ByVal db As IDataBase) As Integer

        Function ConsultarAmenazasDeMonitoreoAsociadasAOficina(ByVal idEstudioOficina As Integer, _
                                                               ByVal idMonitoreo As Integer) As DsEstudioAmenazaOficina

        Function ConsultarAmenazasDeMonitoreoAsociadasAAmenazaArea(ByVal idEstudioAmenazaArea As Integer) As DsEstudioAmenazaOficina

        ''' <summary>
        ''' Takes the whole DsEstudioAmenazaOficina and no IDataBase, unlike the two Guardar
        ''' functions. It therefore cannot share the caller's db object; the audit counterpart
        ''' further down has the same shape.
        ''' </summary>
        Sub GuardarPEyRRDeMonitoreo(ByVal amenazaOficina As DsEstudioAmenazaOficina)

        Function GuardarRelacionAmenazaOficinaParaCumplimientoControles(ByVal idEstudioOficinaAuditoria As Integer, _
                                               ByVal filaAmenaza As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow, _
                                               ByVal db As IDataBase) As Integer

        Sub GuardarPEyRRDeAuditoriaCumplControl(ByVal amenazaOficina As DsEstudioAmenazaOficina)

        Function ConsultarAmenazasDeAuditoriaCumplControlesAsociadasAOficina(ByVal idEstudioOficinaAuditoria As Integer, _
                                                                             ByVal idPlanAuditoria As Integer) As DsEstudioAmenazaOficina

        Function ConsultarAmenazasDeAuditoriaCumplControlesAsociadasAAmenazaArea(ByVal idEstudioAmenazaArea As Integer) As DsEstudioAmenazaOficina

        Function ConsultarPorcentajeCumplimientoAmenazaEnOficina(ByVal idEstudioAmenazaAuditoria As Integer) As DsEstudioAmenazaOficina

    End Interface

End Namespace
