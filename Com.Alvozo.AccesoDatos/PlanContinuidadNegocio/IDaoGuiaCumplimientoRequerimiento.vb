' Declares data access for compliance guides: it stores guide rows, generates guides for a
' company's monitoring round, and drills from an office to its key activities and their
' requirements. Some writes take the caller's IDataBase, so they can share one database object.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes
Namespace PlanContinuidadNegocio

#Region "Interfaz DaoGuiaCumplimientoRequerimiento"

    Public Interface IDaoGuiaCumplimientoRequerimiento

#Region "Metodos Interfaz"


        ''' <summary>
        ''' Stores a single typed guide row and returns nothing.
        ''' </summary>
        Sub GuardarFilaGuiaCumplimientoRequerimiento(ByVal filaGuia As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow, _
                                                    ByVal db As IDataBase)

        ''' <summary>
        ''' Builds the unanswered guides of one round; its counterpart at the end builds the filled
        ''' ones.
        ''' </summary>
        Function GenerarGuiasCumplimientoRequerimientosSinResponder(ByVal idEmpresa As Integer, _
                                                                    ByVal idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento

        Function ConsultarActividadesClaveParaGuiaPorIdOficina(ByVal idOficina As Integer, ByVal idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento

        ''' <summary>
        ''' Needs the activity id taken from the activities query above, plus the office and round,
        ''' to list requirements.
        ''' </summary>
        Function ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo(ByVal idOficina As Integer, ByVal idActividadCritica As Integer, _
                                                        ByVal idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento

        ''' <summary>
        ''' Unlike the plain save above, returns an Integer.
        ''' </summary>
        Function GuardarEvaluacionMonitoreoCumplimientoPorRequerimiento(ByVal filaGuia As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow, _
                                                                        ByVal db As IDataBase) As Integer

        Function ConsultarGuiaBcpPorIdOficina(ByVal idOficina As Integer, ByVal idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento

        ''' <summary>
        ''' Takes a DsActividadOficina row, so protection is stored per activity-and-office pairing.
        ''' </summary>
        Sub ActualizarProteccionExistentePorActividad(ByVal actividadOficina As DsActividadOficina.TblActividadOficinaRow, _
                                                    ByVal db As IDataBase)

        Function ConsultarFilaGuiaCumplimientoReqPoridGuia(ByVal idGuia As Integer) As DsGuiaCumplimientoRequerimiento

        Function GenerarGuiasCumplimientoReqDiligenciada(ByVal idEmpresa As Integer, _
                                                            ByVal idMonitoreoBcp As Integer) As DsGuiaCumplimientoRequerimiento

#End Region

    End Interface

#End Region

End Namespace
