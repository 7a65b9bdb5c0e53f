' Coordinates a study's risk monitoring: loading the current monitoring, opening a new one,
' reading monitoring history by area, scenario, category or office, and disabling steps of the
' study's state machine. Each method obtains its data-access object from LocalizadorAccesoDatos
' and delegates to it. Apart from its one shared instance, the class holds no state. Methods that
' change several records take an IDataBase from the same locator and begin a transaction. They
' pass that connection to each call and commit, or on an exception roll back and rethrow, closing
' the connection in Finally.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace GestorSGR
Public Class GestorMonitoreoRiesgos

#Region " Singleton "
    ''' <summary>
    ''' Lazily created shared instance handed out by getInstance; the private constructor keeps
    ''' callers from creating others.
    ''' </summary>
    Private Shared instance As GestorMonitoreoRiesgos = Nothing

    Private Sub New()

    End Sub

    'Factory method
    Public Shared Function getInstance() As GestorMonitoreoRiesgos

        If IsNothing(instance) Then
            instance = New GestorMonitoreoRiesgos()
        End If

        Return instance
    End Function

#End Region

    Public Function CargarMonitoreoActual(ByVal idEstudio As Integer) As DsMonitoreo
        Dim daoMonitoreoRiesgos As IDaoMonitoreoRiesgos = _
            LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoRiesgos)

        Return daoMonitoreoRiesgos.CargarMonitoreoActual(idEstudio)
    End Function

    ''' <summary>
    ''' Opens a new monitoring and records it on its study as one unit. Both writes use the
    ''' transaction on db, so if the study update fails the new monitoring is rolled back as well.
    ''' Returns the id produced by the DAO.
    ''' </summary>
    Function AbrirNuevoMonitoreo(ByVal monitoreoActual As DsMonitoreo) As Integer
        Dim daoMonitoreoRiesgos As IDaoMonitoreoRiesgos = _
            LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoRiesgos)

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try
            db.BeginTran()
            Dim idMonitoreo As Integer = daoMonitoreoRiesgos.AbrirNuevoMonitoreo(monitoreoActual, db)

            ' The study id comes from the first row of TblMonitoreo, so the dataset needs at least
            ' one monitoring row; an empty table throws here and the Catch rolls back the insert.
            ActualizarMonitoreoEnEstudio(idMonitoreo, monitoreoActual.TblMonitoreo(0).idEstudio, db)

            db.CommitTran()

            Return idMonitoreo

        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Function

    ''' <summary>
    ''' Writes idMonitoreo onto the study through the estudio DAO using the caller's connection, so
    ''' the update joins the caller's transaction; it neither begins nor commits one itself.
    ''' </summary>
    Private Sub ActualizarMonitoreoEnEstudio(ByVal idMonitoreo As Integer, ByVal idEstudio As Integer, ByVal db As IDataBase)
        Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)

        daoEstudio.ActualizarMonitoreoEnEstudio(idMonitoreo, idEstudio, db)
    End Sub

    ''' <summary>
    ''' Each history query goes to the DAO that owns its entity, passing tipoMonitoreo through
    ''' unchanged and returning the DAO's dataset as is.
    ''' </summary>
    Function ConsultarHistoricoPorIdEstudioArea(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idEstudioArea As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo
        Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)

        Dim dsHistoricoMonitoreo As DsHistoricoMonitoreo = daoEstudioArea.ConsultarHistoricoPorIdEstudioArea(idEmpresa, idEstudio, idEstudioArea, tipoMonitoreo)

        Return dsHistoricoMonitoreo
    End Function

    Function ConsultarHistoricoPorIdEstudioEscenario(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idEstudioEscenario As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo
        Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)

        Dim dsHistoricoMonitoreo As DsHistoricoMonitoreo = daoEstudioEscenario.ConsultarHistoricoPorIdEstudioEscenario(idEmpresa, idEstudio, idEstudioEscenario, tipoMonitoreo)

        Return dsHistoricoMonitoreo
    End Function

    Function ConsultarHistoricoPorIdEstudioCategoria(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idEstudioCategoria As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo
        Dim daoCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)

        Return daoCategoria.ConsultarHistoricoPorIdEstudioCategoria(idEmpresa, idEstudio, idEstudioCategoria, tipoMonitoreo)
    End Function

    Function ConsultarHistoricoPorIdOficina(ByVal idOficina As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo
        Dim daoOficina As IDaoEstudioOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficina)
        Return daoOficina.ConsultarHistoricoPorIdOficina(idOficina, tipoMonitoreo)
    End Function

    Sub ActualizarEstadoMonitoreoPorIdMonitoreo(ByVal idMonitoreo As Integer, ByVal estadoMonitoreo As Integer)
        Dim daoMonitoreoRiesgos As IDaoMonitoreoRiesgos = _
            LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoRiesgos)

        daoMonitoreoRiesgos.ActualizarEstadoMonitoreoPorIdMonitoreo(idMonitoreo, estadoMonitoreo)
    End Sub

    ''' <summary>
    ''' Disables the "ValorarPEyRRHistoricos" step of the study's
    ''' "MetodologiaSistemaGestionDeRiesgos" process, but only when the last finished disabled state
    ''' found from that step is not beyond it.
    ''' </summary>
    Public Sub ManejarEstadoVerHistoricoMonitoreos(ByVal idEstudio As Integer)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            Dim daoMaquinaEstadosProceso As New Core.MaquinaDeEstados.Dao.DaoProceso

            ' The step's state id serves both as the starting point of the search below and as the
            ' threshold that result is compared with.
            Dim idEstadoInicial As Integer = daoMaquinaEstadosProceso.ObtenerMenu("ValorarPEyRRHistoricos")


            Dim estadoTerminado = daoMaquinaEstadosProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Inhabilitado, idEstadoInicial)

            ' With a step id of 12, a result of 12 or less disables the step; a result of 15 skips
            ' the block, so no transaction is begun and nothing is written.
            If (estadoTerminado <= idEstadoInicial) Then
                db.BeginTran()


                ' The step moves first to the request-to-disable state and then to disabled; both
                ' updates share one transaction, so a failure in the second leaves neither
                ' applied.
                Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio,
                                                                                 "MetodologiaSistemaGestionDeRiesgos",
                                                                                 "ValorarPEyRRHistoricos",
                                                                                 Core.MaquinaDeEstados.EstadoPosible.SolicitudInhabilitarEstado, db)

                Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio,
                                                                                 "MetodologiaSistemaGestionDeRiesgos",
                                                                                 "ValorarPEyRRHistoricos",
                                                                                 Core.MaquinaDeEstados.EstadoPosible.Inhabilitado, db)
                db.CommitTran()
            End If

        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Disables the "GenerarManualAdminriesgos" step with no prior check, using the same two
    ''' updates committed together.
    ''' </summary>
    Public Sub ActualizarEstadoManualRiesgo(ByVal idEstudio As Integer)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try

            db.BeginTran()


            Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio,
                                                                             "MetodologiaSistemaGestionDeRiesgos",
                                                                             "GenerarManualAdminriesgos",
                                                                             Core.MaquinaDeEstados.EstadoPosible.SolicitudInhabilitarEstado, db)

            Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio,
                                                                             "MetodologiaSistemaGestionDeRiesgos",
                                                                             "GenerarManualAdminriesgos",
                                                                             Core.MaquinaDeEstados.EstadoPosible.Inhabilitado, db)
            db.CommitTran()

        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    Sub EliminarValoresPEParaNuevoMonitoreo(ByVal idEstudio As Integer)
        Dim daoMonitoreoRiesgos As IDaoMonitoreoRiesgos = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoRiesgos)

        daoMonitoreoRiesgos.EliminarValoresPEParaNuevoMonitoreo(idEstudio)
    End Sub

End Class
End Namespace
