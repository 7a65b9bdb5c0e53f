' Declares the data-access contract for office records inside a study, each tied to a monitoring.
' ConsultarExistencia and GuardarEstudioOficina both take a whole DsEstudioOficina: the first with
' no IDataBase, the second with the caller's, returning an Integer. The rest are id-keyed queries
' plus two writes that take no IDataBase.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    Public Interface IDaoEstudioOficina

        Function ConsultarExistencia(ByVal estudioAreaOficina As DsEstudioOficina) As DsEstudioOficina

        Function GuardarEstudioOficina(ByVal estudioAreaOficina As DsEstudioOficina, _
                                             ByVal db As IDataBase) As Integer

        Function ConsultarAreasOficinasParaMonitoreo(ByVal idMonitoreo As Integer) As DsEstudioOficina

        Function ConsultarNombresAreaYOficina(ByVal idEstudioOficina As Integer) As DsEstudioOficina

        Function ObtenerPEdeOficina(ByVal idEstudioOficina As Integer) As DsEstudioOficina

        Sub GuardarPEyRRDeMonitoreoDeOficina(ByVal oficina As DsEstudioOficina)

        Function ConsultarOficinasPertenecientesAlMonitoreoActual(ByVal idEstudio As Integer, _
                                                                  ByVal idMonitoreoActual As Integer) As DsEstudioOficina

        Function ConsultarHistoricoPorIdOficina(ByVal idOficina As Integer, _
                                                ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo

        ''' <summary>
        ''' Takes the office link id and a plain Boolean, so the flag is set directly rather than
        ''' from a row.
        ''' </summary>
        Sub ActualizarSeleccionImprimirPorIdEstudioOficina(ByVal idEstudioOficina As Integer, _
                                                           ByVal seleccionImprimir As Boolean)

        Function ConsultarDatosDeOficinasPertenecientesAlMonitoreoActual(ByVal idEstudio As Integer, _
                                                                         ByVal idMonitoreoActual As Integer) As DsEstudioOficina

        ''' <summary>
        ''' Returns an Integer from three ids in the order office, study, monitoring.
        ''' ConsultarOficinasPertenecientesAlMonitoreoActual takes the study first, so the orders
        ''' differ.
        ''' </summary>
        Function ConsultarEstudioOficinaPorIdOficinaAndIdEstudioAndIdMonitoreo(ByVal idOficina As Integer, _
                                                                               ByVal idEstudio As Integer, _
                                                                               ByVal idMonitoreo As Integer) As Integer

        ''' <summary>
        ''' Keyed by idEstudioArea and returns DsEstudioOficina, like the averaging query in
        ''' IDaoEstudioArea.
        ''' </summary>
        Function ConsultarPromedioPEPorOficinasDeAreaSegunMonitoreoActual(ByVal idEstudioArea As Integer) As DsEstudioOficina

    End Interface

End Namespace
