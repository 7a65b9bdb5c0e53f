Imports System
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Namespace GestorAuditoriaSGR

    ''' <summary>
    ''' The class holds no per-call state. Each method obtains its DAOs and database connection from
    ''' LocalizadorAccesoDatos when it is called, so all callers can share the single instance.
    ''' </summary>
    Public Class GestorPlanMejoramientoAuditoria

#Region "Atributos"

        'Atributo que se utiliza para guardar la unica instacia que se crea de la clase
        ''' <summary>
        ''' Atributo que se utiliza para guardar la unica instacia que se crea de la clase
        ''' </summary>
        ''' <remarks></remarks>
        Private Shared instance As GestorPlanMejoramientoAuditoria = Nothing

#End Region

#Region "Constructores"


        'Se define el contructor de manera privada
        ''' <summary>
        ''' Constructor de la clase de manera privada
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub New()
        End Sub

#End Region

#Region "Metodos"


        'Metodo utilizado para crear la instancia de la clase
        ''' <summary>
        ''' Metodo utilizado para crear una instancia de la clase
        ''' </summary>
        ''' <returns>Retorna la instancia creada de la clase</returns>
        ''' <remarks></remarks>
        Public Shared Function getInstance() As GestorPlanMejoramientoAuditoria

            ' The instance is created on the first call and reused afterwards. The private
            ' constructor leaves this method as the only way to get one.
            If (IsNothing(instance)) Then

                instance = New GestorPlanMejoramientoAuditoria

            End If

            Return instance

        End Function

#Region "Cumplimiento de Normas"

        ''' <summary>
        ''' Permite verificar si un capítulo ya se agrego en el
        ''' Plan de Mejoramiento de la Auditoría en Cumplimiento de Normas de un Sistema de Gestion del Riesgo
        ''' </summary>
        ''' <param name="idCapitulo"></param>
        ''' <param name="idPlanAuditoria"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarExistenciaDeCapituloEnPlanMejoramientoAuditoria(ByVal idCapitulo As Integer, ByVal idPlanAuditoria As Integer) As DsPlanMejoramientoAuditoria
            Dim daoPlanMejoramientoAuditoria As IDaoPlanMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoAuditoria)
            ' The result is returned as the DAO gives it. The caller checks its rows to decide
            ' whether the chapter is already in the plan.
            Return daoPlanMejoramientoAuditoria.ConsultarExistenciaDeCapituloEnPlanMejoramientoAuditoria(idCapitulo, idPlanAuditoria)
        End Function

        ''' <summary>
        ''' Permite eliminar un capítulo de la tabla Tbl_Plan_Mejoramiento_Auditoria
        ''' </summary>
        ''' <param name="idPlanMejoramientoAuditoria"></param>
        ''' <remarks></remarks>
        Public Sub EliminarCapituloEnPlanMejoramientoAuditoria(ByVal idPlanMejoramientoAuditoria As Integer, ByVal idEmpresa As Integer)
            Dim daoPlanMejoramientoAuditoria As IDaoPlanMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoAuditoria)
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Actions are read before the transaction starts, only to decide whether the delete of
            ' associated actions is needed.
            Dim accionMejoramiento As DsAccionMejoramientoCapitulo = daoPlanMejoramientoAuditoria.ConsultarAccionesDeMejoraAsociadasACapitulo(idPlanMejoramientoAuditoria)
            ' On failure the transaction is rolled back and the exception is rethrown to the
            ' caller. Finally closes the connection whether the commit succeeded or not.
            Try
                dataBase.beginTran()
                ' Associated actions are deleted before the chapter row, within the same
                ' transaction. A failure on either step rolls back both.
                If (accionMejoramiento.TblAccionMejoramientoCapitulo.Count > 0) Then
                    daoPlanMejoramientoAuditoria.EliminarAccionesAsociadasACapituloPorIdPlanMejoramientoAuditoria(idPlanMejoramientoAuditoria, dataBase)
                End If
                daoPlanMejoramientoAuditoria.EliminarActividadEnPlanMejoramientoBcp(idPlanMejoramientoAuditoria, dataBase)
                dataBase.commitTran()
            Catch ex As Exception
                dataBase.rollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Permite adicionar un Capítulo ha la tabla Tbl_Plan_Mejoramiento_Auditoria
        ''' </summary>
        ''' <param name="idEmpresa"></param>
        ''' <param name="idPlanAuditoria"></param>
        ''' <param name="idCapitulo"></param>
        ''' <remarks></remarks>
        Public Sub AdicionarCapituloEnPlanMejoramientoAuditoria(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer, ByVal idCapitulo As Integer)
            Dim daoPlanMejoramientoAuditoria As IDaoPlanMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoAuditoria)
            ' The insert runs directly through the DAO without a transaction opened here.
            daoPlanMejoramientoAuditoria.AdicionarCapituloEnPlanMejoramientoAuditoria(idEmpresa, idPlanAuditoria, idCapitulo)
        End Sub

        ''' <summary>
        ''' Permite consultar la existencia de Acciones de Mejoramiento asociadas a un Plan de Mejoramiento
        ''' </summary>
        ''' <param name="idPlanAuditoria"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarExistenciaPlanMejoramientoAuditoriaParaCumplNormas(ByVal idPlanAuditoria As Integer) As DsPlanMejoramientoAuditoria
            Dim daoPlanMejoramientoAuditoria As IDaoPlanMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoAuditoria)
            Return daoPlanMejoramientoAuditoria.ConsultarExistenciaPlanMejoramientoAuditoriaParaCumplNormas(idPlanAuditoria)
        End Function

        ''' <summary>
        ''' Permite consultar los capítulos asociados a una empresa en la tabla Tbl_Capitulo
        ''' y que requieren Planes de Mejoras Auditoría para un Sistema de Gestión del Riesgo de Cumplimiento de Normas
        ''' </summary>
        ''' <param name="idEmpresa"></param>
        ''' <param name="idPlanAuditoria"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarCapitulosQueRequierenPlanMejAudCumplNormas(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo
            Dim accionMejoramiento As DsAccionMejoramientoCapitulo
            Dim daoAccionMejoramientoAuditoria As IDaoAccionMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoAuditoria)
            Dim daoPlanMejoramientoAuditoria As IDaoPlanMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoAuditoria)
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim dsCapitulo As DsCapitulo = daoAccionMejoramientoAuditoria.ConsultarCapitulosQueRequierenPlanMejAudCumplNormas(idEmpresa, idPlanAuditoria)
            If (dsCapitulo.TblCapitulo.Count > 0) Then
                ' The terminado flag is set on the returned rows only. It is computed here for
                ' display and is not saved by this method.
                For Each tblCapitulo As DsCapitulo.TblCapituloRow In dsCapitulo.TblCapitulo
                    accionMejoramiento = daoPlanMejoramientoAuditoria.ConsultarAccionesDeMejoraAsociadasACapitulo(tblCapitulo.idPlanMejoramientoAuditoria)
                    ' In this elaboration view, a chapter is finished as soon as it has at least
                    ' one action. A chapter with no actions is not finished.
                    If (accionMejoramiento.TblAccionMejoramientoCapitulo.Count > 0) Then
                        tblCapitulo.terminado = True
                    Else
                        tblCapitulo.terminado = False
                    End If
                Next
            End If
            Return dsCapitulo
        End Function

        ''' <summary>
        ''' Permite consultar acciones de mejoramiento asociadas a un capítulo
        ''' para la ejecución del plan de mejoramiento auditoria para cumplimiento de normas
        ''' </summary>
        ''' <param name="idPlanMejoramientoAuditoria"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarAccionesDeMejoramientoAsociadasCapitulo(ByVal idPlanMejoramientoAuditoria As Integer) As DsAccionMejoramientoCapitulo
            Dim daoPlanMejoramientoAuditoria As IDaoPlanMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoAuditoria)
            Return daoPlanMejoramientoAuditoria.ConsultarAccionesDeMejoraAsociadasACapitulo(idPlanMejoramientoAuditoria)
        End Function

        ''' <summary>
        ''' Permite consultar una accion de mejoramiento por Id para un Plan de Mejoramiento en la Auditoría, para Cumplimiento de Normas
        ''' </summary>
        ''' <param name="idAccionMejoramientoAuditoria"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultaAccionMejoramientoCumplNormaPorId(ByVal idAccionMejoramientoAuditoria As Integer) As DsAccionMejoramientoCapitulo
            Dim daoAccionMejoramientoAuditoria As IDaoAccionMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoAuditoria)
            Return daoAccionMejoramientoAuditoria.ConsultaAccionMejoramientoCumplNormaPorId(idAccionMejoramientoAuditoria)
        End Function

        ''' <summary>
        ''' Permite guardar informacion en la tabla Tbl_Accion_Mejoramiento_Capitulo
        ''' para la elaboración de plan de mejoramiento en cumplimiento de normas.
        ''' </summary>
        ''' <param name="accionMejoramiento"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GuardarAccionMejoramientoAuditoriaParaCumplNormas(ByVal accionMejoramiento As DsAccionMejoramientoCapitulo) As Integer
            Dim daoAccionMejoramientoAuditoria As IDaoAccionMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoAuditoria)
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim idAccionMejoramiento As Integer
            ' The duplicate check matches on plan and action description and reads only row 0, so
            ' the caller must pass at least one row. It runs before the transaction opens, so
            ' nothing is written when the exception is raised.
            Dim dsAccionMejoramiento As DsAccionMejoramientoCapitulo = daoAccionMejoramientoAuditoria.ConsultarAccionPorDescripcionAndCapituloParaGuardarAccionMejoramiento(accionMejoramiento.TblAccionMejoramientoCapitulo(0).idPlanMejoramientoAuditoria, accionMejoramiento.TblAccionMejoramientoCapitulo(0).descripcionAccion)
            If (dsAccionMejoramiento.TblAccionMejoramientoCapitulo.Count > 0) Then
                ' A match with the same id is the action being edited and is allowed through. Only
                ' a different action with the same description is rejected.
                If dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).idAccionMejoramientoAuditoria <> accionMejoramiento.TblAccionMejoramientoCapitulo(0).idAccionMejoramientoAuditoria Then
                    ' The error is wrapped in ExceptionLogicaNegocio so the caller receives a
                    ' business error carrying the formatted description, not a database exception.
                    Dim exception As New ExceptionLogicaNegocio()
                    Dim descripcion As String = String.Format(My.Resources.DescripcionErrores.ErrorAccionMRepetida, accionMejoramiento.TblAccionMejoramientoCapitulo(0).descripcionAccion)
                    Dim error_Renamed As New ErrorLogicaNegocio()
                    error_Renamed.Descripcion = descripcion
                    exception.agregarError(error_Renamed)
                    Throw exception
                End If
            End If
            Try
                dataBase.beginTran()
                ' The action and its data are written inside the transaction. The id returned is
                ' the one given back to the caller after commit.
                idAccionMejoramiento = daoAccionMejoramientoAuditoria.GuardarAccionMejoramientoAuditoriaCumplNorma(accionMejoramiento, dataBase)
                dataBase.commitTran()
            Catch ex As Exception
                dataBase.rollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try
            Return idAccionMejoramiento
        End Function

        ''' <summary>
        ''' Permite consultar acciones de mejoramiento personalizadas por cada empresa
        ''' para la elaboracion del plan de mejoramiento en la auditoria para cumplimiento de normas.
        ''' </summary>
        ''' <param name="idEmpresa"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarAccionesDeMejoramientoPorEmpresaParaCumplNormas(ByVal idEmpresa As Integer) As DsAccionMejoramientoCapitulo
            Dim daoAccionMejoramientoAuditoria As IDaoAccionMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoAuditoria)
            Return daoAccionMejoramientoAuditoria.ConsultarAccionesDeMejoramientoPorEmpresaParaCumplNormas(idEmpresa)
        End Function

        ''' <summary>
        ''' Permite consultar los capitulos que requieren plan de mejoramiento en Auditoria segun cumplimiento de normas y que se encuentran terminados.
        ''' </summary>
        ''' <param name="idEmpresa"></param>
        ''' <param name="idPlanAuditoria"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarCapitulosParaPlaneacionSeguimientoAuditoriaCumplNormas(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo
            Dim accionMejoramiento As DsAccionMejoramientoCapitulo
            Dim cantAcciones As Integer
            Dim daoAccionMejoramientoAuditoria As IDaoAccionMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoAuditoria)
            Dim daoPlanMejoramientoAuditoria As IDaoPlanMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoAuditoria)
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim dsCapitulo As DsCapitulo = daoAccionMejoramientoAuditoria.ConsultarCapitulosQueRequierenPlanMejAudCumplNormas(idEmpresa, idPlanAuditoria)
            If (dsCapitulo.TblCapitulo.Count > 0) Then
                ' The terminado flag is set on the returned rows only. Here it reflects planning
                ' progress rather than whether actions exist.
                For Each tblCapitulo As DsCapitulo.TblCapituloRow In dsCapitulo.TblCapitulo
                    accionMejoramiento = daoPlanMejoramientoAuditoria.ConsultarAccionesDeMejoraAsociadasACapitulo(tblCapitulo.idPlanMejoramientoAuditoria)
                    ' The counter is reset for each chapter so counts from earlier chapters do not
                    ' carry over.
                    cantAcciones = 0
                    For Each tblAccionMejoramiento As DsAccionMejoramientoCapitulo.TblAccionMejoramientoCapituloRow In accionMejoramiento.TblAccionMejoramientoCapitulo
                        If Not tblAccionMejoramiento.IsfechaCompromisoNull Then
                            cantAcciones = cantAcciones + 1
                        End If
                    Next
                    ' A chapter counts as finished only when every one of its actions has a
                    ' commitment date. A chapter with no actions gives 0 = 0 and is therefore
                    ' marked finished.
                    If cantAcciones = accionMejoramiento.TblAccionMejoramientoCapitulo.Count Then
                        tblCapitulo.terminado = True
                    Else
                        tblCapitulo.terminado = False
                    End If
                Next
            End If
            Return dsCapitulo
        End Function

        ''' <summary>
        ''' Permite guardar informacion en el plan de accion de la auditoria para cumplimiento de normas en la tabla Tbl_Accion_Mejoramiento_Capitulo
        ''' en la parte de la planeacion y seguimiento.
        ''' </summary>
        ''' <param name="accionMejoramiento"></param>
        ''' <remarks></remarks>
        Public Sub GuardarPlaneacionSeguimientoAccionMejoramientoCumplNorma(ByVal accionMejoramiento As DsAccionMejoramientoCapitulo)
            Dim daoAccionMejoramientoAuditoria As IDaoAccionMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoAuditoria)
            Dim daoRecordatorioAuditoria As IDaoRecordatorioAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioAuditoria)
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                ' The action update and the optional reminder, with its alerted staff, share one
                ' transaction. A failure in any of them rolls back all of them.
                dataBase.beginTran()
                daoAccionMejoramientoAuditoria.GuardarPlaneacionSeguimientoAccionMejoramientoCumplNorma(accionMejoramiento, dataBase)
                ' Only row 0 of the dataset is read for the reminder flag and data, so the
                ' remaining rows never produce reminders.
                If (accionMejoramiento.TblAccionMejoramientoCapitulo(0).crearRecordatorio) Then
                    Dim dsRecordatorioAuditoria As New DsRecordatorioAuditoria()
                    dsRecordatorioAuditoria.TblRecordatorioAuditoria.AddTblRecordatorioAuditoriaRow(dsRecordatorioAuditoria.TblRecordatorioAuditoria.NewTblRecordatorioAuditoriaRow())
                    ' Zero marks a new reminder row. The real id comes back from
                    ' GuardarRecordatorioParaAudCumplNormas and is then used to link the staff.
                    dsRecordatorioAuditoria.TblRecordatorioAuditoria(0).idRecordatorioAuditoria = 0
                    dsRecordatorioAuditoria.TblRecordatorioAuditoria(0).idAccionMejoramientoAuditoria = accionMejoramiento.TblAccionMejoramientoCapitulo(0).idAccionMejoramientoAuditoria
                    dsRecordatorioAuditoria.TblRecordatorioAuditoria(0).asuntoAlerta = String.Format(My.Resources.DescripcionErrores.AsuntoRecordatorio)
                    dsRecordatorioAuditoria.TblRecordatorioAuditoria(0).mensajeAlerta = String.Format(My.Resources.DescripcionErrores.MensajeRecordatorio, accionMejoramiento.TblAccionMejoramientoCapitulo(0).descripcionAccion)
                    ' The alert date is the follow-up date minus seven calendar days, so a
                    ' follow-up on day 20 of a month gives an alert on day 13. Month and year
                    ' boundaries are handled by DateAdd.
                    dsRecordatorioAuditoria.TblRecordatorioAuditoria(0).fechaAlerta = DateAdd(DateInterval.Day, -7, accionMejoramiento.TblAccionMejoramientoCapitulo(0).fechaSeguimiento)
                    ' New reminders start as not sent.
                    dsRecordatorioAuditoria.TblRecordatorioAuditoria(0).enviada = False
                    Dim idRecordatorio As Integer = daoRecordatorioAuditoria.GuardarRecordatorioParaAudCumplNormas(dsRecordatorioAuditoria, dataBase)
                    ' Both the supervisor and the executor of the action are linked to the same
                    ' reminder. Each is saved with a separate call.
                    daoRecordatorioAuditoria.GuardarFuncionarioAlertado(idRecordatorio, accionMejoramiento.TblAccionMejoramientoCapitulo(0).idFuncionarioSupervisor, dataBase)
                    daoRecordatorioAuditoria.GuardarFuncionarioAlertado(idRecordatorio, accionMejoramiento.TblAccionMejoramientoCapitulo(0).idFuncionarioEjecutor, dataBase)
                End If
                dataBase.commitTran()
            Catch ex As Exception
                dataBase.rollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Permite consultar los capítulos que requieren plan de mejoramiento audotría segun cumplimiento de normas para su ejecución.
        ''' </summary>
        ''' <param name="idEmpresa"></param>
        ''' <param name="idPlanAuditoria"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarCapitulosParaEjecucionSeguimientoAudCimplNormas(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo
            Dim accionMejoramiento As DsAccionMejoramientoCapitulo
            Dim cantEfectividad As Integer
            Dim daoAccionMejoramientoAuditoria As IDaoAccionMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoAuditoria)
            Dim daoPlanMejoramientoAuditoria As IDaoPlanMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoAuditoria)
            Dim daoEstadoRecomedacion As IDaoEstadoRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstadoRecomendacion)
            Dim dsCapitulo As DsCapitulo = daoAccionMejoramientoAuditoria.ConsultarCapitulosQueRequierenPlanMejAudCumplNormas(idEmpresa, idPlanAuditoria)
            If (dsCapitulo.TblCapitulo.Count > 0) Then
                ' The terminado flag is set on the returned rows only. Here it reflects execution
                ' and effectiveness progress.
                For Each tblCapitulo As DsCapitulo.TblCapituloRow In dsCapitulo.TblCapitulo
                    accionMejoramiento = daoPlanMejoramientoAuditoria.ConsultarAccionesDeMejoraAsociadasACapitulo(tblCapitulo.idPlanMejoramientoAuditoria)
                    ' The counter is reset for each chapter so counts from earlier chapters do not
                    ' carry over.
                    cantEfectividad = 0
                    For Each tblAccionMejoramiento As DsAccionMejoramientoCapitulo.TblAccionMejoramientoCapituloRow In accionMejoramiento.TblAccionMejoramientoCapitulo
                        Dim dsEstadoRecomendacion As DsEstadoRecomendacion = daoEstadoRecomedacion.ConsultarEstadoRecomedacionPorIdEstadoAccion(tblAccionMejoramiento.idEstadoAccion)
                        ' An action counts toward completion only when its state's
                        ' valorRecomendacion is not 3 and it has a nonzero idEfectividad. VB's And
                        ' evaluates both sides. The state lookup must return at least one row, or
                        ' the index 0 read throws.
                        If dsEstadoRecomendacion.TblEstadoRecomendacion(0).valorRecomendacion <> 3 And tblAccionMejoramiento.idEfectividad <> 0 Then
                            cantEfectividad = cantEfectividad + 1
                        End If
                    Next
                    ' Every action must pass the check above for the chapter to be finished. As in
                    ' planning, a chapter with no actions is marked finished because both counts
                    ' are zero.
                    If cantEfectividad = accionMejoramiento.TblAccionMejoramientoCapitulo.Count Then
                        tblCapitulo.terminado = True
                    Else
                        tblCapitulo.terminado = False
                    End If
                Next
            End If
            Return dsCapitulo
        End Function

        ''' <summary>
        ''' Guarda la Efectividad de las acciones por capitulo para la Ejecucion del Plan de Mejoramiento
        ''' con un respectivo estado y comentarios
        ''' </summary>
        ''' <param name="efectividadAcciones"></param>
        ''' <remarks></remarks>
        Public Sub GuardarEfectividadAccionesPorCapituloEnEjecucionCumplNormas(ByVal efectividadAcciones As DsPlanMejoramientoAuditoria)
            Dim daoPlanMejoramientoAuditoria As IDaoPlanMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanMejoramientoAuditoria)
            ' Each row is saved with its own DAO call and no shared transaction. If a row fails,
            ' the rows before it stay saved.
            For Each fila As DsPlanMejoramientoAuditoria.TblPlanMejoramientoAuditoriaRow In efectividadAcciones.TblPlanMejoramientoAuditoria
                daoPlanMejoramientoAuditoria.GuardarEfectividadAccionesPorCapituloEnEjecucionCumplNormas(fila)
            Next
        End Sub

        ''' <summary>
        ''' Permite guardar el estado de una accion de mejoramiento en el seguimiento del plan de mejoramiento.
        ''' </summary>
        ''' <param name="idAccionMejoramientoAuditoria"></param>
        ''' <param name="idEstadoAccion"></param>
        ''' <param name="comentario"></param>
        ''' <remarks></remarks>
        Public Sub GuardarEstadoDeAccionMejoramiento(ByVal idAccionMejoramientoAuditoria As Integer, ByVal idEstadoAccion As Integer, ByVal comentario As String)
            Dim accionMejoramientoAuditoria As IDaoAccionMejoramientoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoAuditoria)
            Dim estadoRecomendacion As IDaoEstadoRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstadoRecomendacion)
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                dataBase.beginTran()
                ' The state is read inside the transaction. The lookup must return at least one
                ' row for the state id passed in.
                Dim dsEstadoRecomendacion As DsEstadoRecomendacion = estadoRecomendacion.ConsultarEstadoRecomedacionPorIdEstadoAccion(idEstadoAccion)
                Dim valorRecomendacion As Integer = dsEstadoRecomendacion.TblEstadoRecomendacion(0).valorRecomendacion
                ' Only a state whose valorRecomendacion is 5 removes the action's links to state
                ' reasons. This happens before the state is updated and inside the same
                ' transaction, so a failed update also restores those links.
                If valorRecomendacion = 5 Then
                    accionMejoramientoAuditoria.EliminarRelacionAccionConMotivosEstadoParaCumplNormas(idAccionMejoramientoAuditoria, dataBase)
                End If
                accionMejoramientoAuditoria.ActualizarEstadoAccionAndComentarioDeAccionPorCapitulo(idAccionMejoramientoAuditoria, idEstadoAccion, comentario, dataBase)
                dataBase.commitTran()
            Catch ex As Exception
                dataBase.rollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try
        End Sub
#End Region
#End Region

    End Class

End Namespace
