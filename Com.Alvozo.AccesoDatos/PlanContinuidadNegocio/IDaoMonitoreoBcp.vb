' Declares data access for monitoring rounds: it loads the current and previous round, changes a
' round's state, marks the last round, and opens a new round from the current one. Round-switching
' members take the caller's IDataBase so they can run together.
#Region "Importa"
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes
#End Region

Namespace PlanContinuidadNegocio

#Region "Interfaz daoIMonitoreoBcp"

    Public Interface IDaoMonitoreoBcp

#Region "Metodos Interfaz"

        Function CargarMonitoreoActualDeBcp(ByVal idEmpresa As Integer) As DsMonitoreoBcp

        ''' <summary>
        ''' The state is a plain Integer, and no database object is taken.
        ''' </summary>
        Sub ActualizarEstadoMonitoreoBcpPorIdMonitoreo(ByVal idMonitoreo As Integer, ByVal estado As Integer)

        Function ConsultarMonitoreosExistentesPorEmpresa(ByVal idEmpresa As Integer, _
                                                        ByVal db As IDataBase) As DsMonitoreoBcp

        ''' <summary>
        ''' The change and update of the last monitoring take the same id and database object.
        ''' </summary>
        Sub CambiarUltimoMonitoreo(ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase)

        Sub ActualizarUltimoMonitoreo(ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase)

        ''' <summary>
        ''' No As clause, so it returns Object. It starts from a whole DsMonitoreoBcp holding the
        ''' current round.
        ''' </summary>
        Function AbrirNuevoMonitoreoDeCumplimiento(ByVal monitoreoActual As DsMonitoreoBcp, ByVal db As IDataBase)

        Function ConsultarAreasConTipoAreaAsociadaPorEmpresa(ByVal idEmpresa As Integer) As DsAreaOrganizacional

        Function ConsultarEmpresaPorIdMonitoreo(ByVal idMonitoreoBcp As Integer) As DsMonitoreoBcp

        ''' <summary>
        ''' Same shape as the current-round load at the top, but for the round before it.
        ''' </summary>
        Function CargarMonitoreoAnteriorDeBcp(ByVal idEmpresa As Integer) As DsMonitoreoBcp
#End Region

    End Interface

#End Region

End Namespace
