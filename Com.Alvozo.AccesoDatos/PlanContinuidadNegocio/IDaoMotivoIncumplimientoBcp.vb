' Declares data access for non-compliance reasons in a monitoring round and their links to
' offices. It covers lookups by guide, id or description, saving and deleting reasons, and counts
' that show whether a reason or link is still in use.
#Region "Importa"

Imports Com.Alvozo.LogicaNegocio

#End Region

Imports Com.Alvozo.Comunes

Namespace PlanContinuidadNegocio

#Region "Interfaz DaoMotivoIncumplimientoBcp"

    Public Interface IDaoMotivoIncumplimientoBcp

#Region "Metodos Interfaz"

        Function ConsultarMotivosPorIdGuiaRequerimientoAndIdMonitoreo(ByVal idGuiaCumplimientoRequerimiento As Integer, _
                                                       ByVal idMonitoreoBcp As Integer) As DsMotivoIncumplimientoBcp

        ''' <summary>
        ''' Removes an office-reason link by the link's own id on the caller's database object.
        ''' </summary>
        Sub EliminarRelacionOficinaMotIncBcp(ByVal idOficinaMotivoIncumplBcp As Integer, ByVal db As IDataBase)

        ''' <summary>
        ''' Counts how many office links still use a reason, which a caller can check before
        ''' deleting the reason.
        ''' </summary>
        Function ContarMotIncumplimientoBcpEnOficinaMotivoIncumplimientoBcp(ByVal idMotivoIncBcp As Integer) As Integer

        Sub EliminarMotIncumplimientoBcp(ByVal idMotivoIncBcp As Integer, ByVal db As IDataBase)

        ''' <summary>
        ''' No As clause, so it returns Object. It creates the link from a reason row.
        ''' </summary>
        Function InsertarRelacionOficinaMotIncBcp(ByVal fila As DsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcpRow, _
                                                  ByVal db As IDataBase)

        Function ConsultarMotivoIncBcpPorId(ByVal idMotivoIncBcp As Integer) As DsMotivoIncumplimientoBcp

        ''' <summary>
        ''' Finds a reason by its text within one round, so the same text in another round is a
        ''' separate match.
        ''' </summary>
        Function ConsultarMotivoIncPorDescripcionAndIdMonitoreo(ByVal motivo As String, _
                                                                ByVal idMonitoreoBcp As Integer) As DsMotivoIncumplimientoBcp

        ''' <summary>
        ''' Returns an Integer and runs on the caller's database object.
        ''' </summary>
        Function GuardarMotivoIncBcp(ByVal motivo As DsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcpRow, _
                                     ByVal db As IDataBase) As Integer

        Function ConsultarMotivosIncumplimientoBcpPorMonitoreo(ByVal idMonitoreoBcp As Integer) As DsMotivoIncumplimientoBcp

        ''' <summary>
        ''' Counts uses of one reason by one office.
        ''' </summary>
        Function ConsutarNumMotivosIncumplimientoPorOficina(ByVal idOficina As Integer, ByVal idMotivoIncumplimientoBcp As Integer) As Integer

#End Region

    End Interface

#End Region

End Namespace
