' Declares the data-access contract for a study's controls and the cost factors attached to them.
' Links are saved from a TblEstudioControlRow and removed either by idEstudioControl or by the
' idEstudio and idControl pair, each on the caller's IDataBase. The cost members read by idEstudio
' and write one row or one id at a time.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    Public Interface IDaoEstudioControl

        Function GuardarRelacionEstudioControl(ByVal filaEstudioControl As DsEstudioControl.TblEstudioControlRow, ByVal db As IDataBase) As Integer

        Function ConsultarEstudioControlPorIdEstudioControl(ByVal idEstudioControl As Integer) As DsEstudioControl

        Sub EliminarEstudioControl(ByVal idEstudioControl As Integer, ByVal db As IDataBase)

        ''' <summary>
        ''' Reads by the same idEstudio and idControl pair that the delete below takes, on the
        ''' caller's db, so a lookup and its delete can run on one db object.
        ''' </summary>
        Function ConsultarEstudioControlPorIdEstudioAndPorIdControlconDb(ByVal idEstudio As Integer, _
                                                                         ByVal idControl As Integer, _
                                                                         ByVal db As IDataBase) As DsEstudioControl

        Sub EliminarEstudioControlPorIdEstudioAndIdControl(ByVal idEstudio As Integer, _
                                                           ByVal idControl As Integer, _
                                                           ByVal db As IDataBase)

#Region "MODULO DE COSTOS"

        Function ConsultarExistenciaFactorCosto(ByVal idEstudio As Integer) As DsEstudioControl

        ''' <summary>
        ''' Takes two Integers, the link id then the user id, and no IDataBase.
        ''' </summary>
        Sub ActualizarIdUsuarioEnEstudioControl(ByVal idEstudioControl As Integer, _
                                                ByVal idUsuario As Integer)

        Function ConsultarControlesAndFactorDeCostoPorEstudio(ByVal idEstudio As Integer) As DsEstudioControl

        Function ConsultarFactoresDeCostoDeControlesPorEstudio(ByVal idEstudio As Integer) As DsEstudioControl

        Function ReporteControlesAndFactorDeCostoPorEstudio(ByVal idEstudio As Integer) As DsEstudioControl

        ''' <summary>
        ''' Takes one row and no IDataBase. ActualizarFactorCostoCosteadoPorControl below takes the
        ''' same row type together with the caller's db.
        ''' </summary>
        Sub GuardarFactorCostoControl(ByVal dsFactorCosto As DsEstudioControl.TblEstudioControlRow)

        ''' <summary>
        ''' Returns DsEstudioAmenaza, the threat dataset, for one study and control pair, in the
        ''' order idEstudio then idControl.
        ''' </summary>
        Function ConsultarTotalActivosDEAmenazaPorIdEstudioAndIdControl(ByVal idEstudio As Integer, _
                                                                         ByVal idControl As Integer) As DsEstudioAmenaza

#End Region

        Sub ActualizarFactorCostoCosteadoPorControl(ByVal aporteReduccionControl As DsEstudioControl.TblEstudioControlRow, _
                                                    ByVal db As IDataBase)

    End Interface

End Namespace
