' Declares the data-access contract for links between a study's areas and its controls, plus the
' executing and supervising positions attached to each link. The listing queries take only
' idEstudioArea. The insert, the delete, the existence check and the study-id lookup take the
' caller's IDataBase, while the position save takes a whole DsEstudioAreaControl and none.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    Public Interface IDaoEstudioAreaControl

#Region "Metodos ESTUDIO_AREA_CONTROL"

        Function ConsultarControlesAutomaticosPorArea(ByVal idEstudioArea As Integer) As DsEstudioAreaControl

        Function ConsultarControlesManualesPorArea(ByVal idEstudioArea As Integer) As DsEstudioAreaControl

        Function ConsultarControlesPorArea(ByVal idEstudioArea As Integer) As DsEstudioAreaControl

        Function ConsultarControlesPorAreaEnTabla(ByVal idEstudioArea As Integer) As DsEstudioAreaControl

        Sub EiminarRelacionAreaControl(ByVal idEstudioAreaControl As Integer, ByVal db As IDataBase)

        Function InsertarRelacionAreaControl(ByVal filaControlActual As DsEstudioAreaControl.TblEstudioAreaControlRow, ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' Looks up by area and control ids on the caller's db and returns the link dataset rather
        ''' than a count. It can therefore run on the same db object as the insert that may follow.
        ''' </summary>
        Function ConsultarExistenciaRelacionAreaControl(ByVal idEstudioArea As Integer, _
                                                        ByVal idEstudioControl As Integer, _
                                                        ByVal db As IDataBase) As DsEstudioAreaControl

        Function ConsultarRelacionAreaControlPorIdEstudioAreaControl(ByVal idEstudioAreaControl As Integer) As DsEstudioAreaControl

        ''' <summary>
        ''' Both position lookups take the area id first and the link id second, and return DsCargo.
        ''' </summary>
        Function ConsultarCargosEjecutores(ByVal idAreaEjecutora As Integer, _
                              ByVal idEstudioAreaControl As Integer) As DsCargo

        Function ConsultarCargosSupervisores(ByVal idAreaSupervisora As Integer, _
                               ByVal idEstudioAreaControl As Integer) As DsCargo

        ''' <summary>
        ''' Takes the whole DsEstudioAreaControl and no IDataBase, so it cannot share a db object
        ''' with the insert or delete.
        ''' </summary>
        Sub GuardarCargoEjecutorYCargoSupervisor(ByVal control As DsEstudioAreaControl)

        Function ConsultarIdEstudioPorIdEstudioAreaControl(ByVal idEstudioAreaControl As Integer, _
                                                           ByVal db As IDataBase) As Integer

#End Region

    End Interface

End Namespace
