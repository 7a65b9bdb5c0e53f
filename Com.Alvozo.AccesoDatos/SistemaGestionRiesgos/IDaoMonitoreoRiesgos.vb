Imports Com.Alvozo.LogicaNegocio


Namespace SistemaGestionRiesgos

    ''' <summary>
    ''' Declares data access for the monitoring cycles of a risk study. It loads the current
    ''' monitoring, opens a new one, reads a monitoring by id or the latest monitoring dates per
    ''' company, changes its state, and builds report datasets. Only AbrirNuevoMonitoreo receives an
    ''' IDataBase from the caller; every other member takes plain ids.
    ''' </summary>
    Public Interface IDaoMonitoreoRiesgos
        Function CargarMonitoreoActual(ByVal idEstudio As Integer) As DsMonitoreo
        Function AbrirNuevoMonitoreo(ByVal monitoreoActual As DsMonitoreo, ByVal db As IDataBase) As Integer
        Function ConsultarMonitoreoPorIdMonitoreo(ByVal idMonitoreo As Integer) As DsMonitoreo
        ''' <summary>
        ''' The state is a bare Integer, so a caller must pass a code the stored monitoring state
        ''' accepts.
        ''' </summary>
        Sub ActualizarEstadoMonitoreoPorIdMonitoreo(ByVal idMonitoreo As Integer, ByVal estadoMonitoreo As Integer)
        Function ConsultarFechasUltimosMonitoreosDeRiesgoPorEmpresa(ByVal IdEmpresa As Integer) As DsMonitoreo
        ''' <summary>
        ''' Keyed only by study id, so it affects the PE values of the whole study at once.
        ''' </summary>
        Sub EliminarValoresPEParaNuevoMonitoreo(ByVal idEstudio As Integer)
    Function EstudioTieneMonitoreo(ByVal idEstudio As Integer) As Boolean

    Function UltimosMonitoreosPorEstudio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal tipoMonitoreo As Integer) As System.Data.DataSet

    Function AccionMejoramientoPorMonitoreo(ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal tipoPlan As Integer) As System.Data.DataSet

    Function ReporteMonitoreoAnterior(ByVal idEstudio As Integer) As DataSet

    End Interface

End Namespace
