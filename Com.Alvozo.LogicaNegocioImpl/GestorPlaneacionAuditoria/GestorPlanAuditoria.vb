Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanAuditoria

Namespace GestorPlaneacionAuditoria
    ''' <summary>
    ''' Business layer for an audit plan. Reads go straight to the plan DAO. Saves of several rows
    ''' run in one transaction, so a failure on any row leaves none of that call's rows stored.
    ''' </summary>
    Public Class GestorPlanAuditoria
        Private Sub New()

        End Sub

        Private Shared instance As GestorPlanAuditoria = Nothing

        ''' <summary>
        ''' Returns the single shared instance, created on the first call. The constructor is
        ''' private, so this is the only way to get one.
        ''' </summary>
        Public Overloads Shared Function getInstance() As GestorPlanAuditoria
            If IsNothing(instance) Then
                instance = New GestorPlanAuditoria()
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Consulta los objetivos de auditoria asociados a la empresa del plan de auditoria
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="idPlanAuditoria">Identificador del plan de auditoria</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarObjetivosAudPorEmpresaAndPertenecenAPlan(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsObjetivoAuditoria
            Dim daoPlanAuditoria As IDaoPlanAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanAuditoria)
            Return daoPlanAuditoria.ConsultarObjetivosAudPorEmpresaAndPertenecenAPlan(idEmpresa, idPlanAuditoria)
        End Function

        ''' <summary>
        ''' Consulta los datos generales del plan de auditoria
        ''' </summary>
        ''' <param name="idPlanAuditoria">Identificador del plan de auditoria</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarDatosGeneralesPlanAuditoria(ByVal idPlanAuditoria As Integer) As DsPlanAuditoria
            Dim daoPlanAuditoria As IDaoPlanAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanAuditoria)
            Return daoPlanAuditoria.ConsultarDatosGeneralesPlanAuditoria(idPlanAuditoria)
        End Function

        ''' <summary>
        ''' Consulta las actividades seleccionadas para el cierre de la auditoria
        ''' </summary>
        ''' <param name="tipoAuditoria">Identificador del tipo de la auditoria</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarActividadesSeleccionadasParaAuditoria(ByVal tipoAuditoria As Integer) As DsActividadAuditoria
            Dim daoPlanAuditoria As IDaoPlanAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanAuditoria)
            Return daoPlanAuditoria.ConsultarActividadesSeleccionadasParaAuditoria(tipoAuditoria)
        End Function

        ''' <summary>
        ''' Almacena los objetivos seleccionados para una auditoria
        ''' </summary>
        ''' <param name="dsObjetivosAuditoria">Objetivos de auditoria</param>
        ''' <remarks></remarks>
        Public Sub GuardarObjetivosSeleccionadosParaAuditoria(ByVal dsObjetivosAuditoria As DsPlanAuditoriaObjetivo)
            ' Inserts the plan–objective relation only for selected rows that do not have one yet,
            ' so saving again creates no duplicates. Unselected rows are left as they are; this
            ' method never removes a relation.
            Dim daoPlanAuditoria As IDaoPlanAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanAuditoria)
            Dim daoSql As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                daoSql.BeginTran()
                For Each fila As DsPlanAuditoriaObjetivo.TblPlanAuditoriaObjetivoRow In dsObjetivosAuditoria.TblPlanAuditoriaObjetivo
                    ' The lookup runs inside the same transaction, so it sees relations inserted
                    ' earlier in this loop. A row repeated in the dataset is therefore inserted
                    ' only once.
                    Dim dsRelacionPlanAuditoriaObjetivo As DsPlanAuditoriaObjetivo = daoPlanAuditoria.ConsultarRelacionPlanAuditoriaObjetivoAuditoria(fila.idPlanAuditoria, fila.idObjetivoAuditoria, daoSql)
                    If fila.seleccion And dsRelacionPlanAuditoriaObjetivo.TblPlanAuditoriaObjetivo.Count = 0 Then
                        daoPlanAuditoria.GuardarSeleccionObjetivoParaPlanAuditoria(fila.idObjetivoAuditoria, fila.idPlanAuditoria, daoSql)
                    End If
                Next
                daoSql.CommitTran()
            Catch ex As Exception
                ' Any failure undoes every relation inserted so far. The connection is closed
                ' either way.
                daoSql.RollbackTran()
                Throw ex
            Finally
                daoSql.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Almacena las actividades seleccionadas para el cierre de la auditoria
        ''' </summary>
        ''' <param name="dsActividadesAuditoria">Actividades de auditoria</param>
        ''' <remarks></remarks>
        Public Sub GuardarActividadesSeleccionadasParaAuditoria(ByVal dsActividadesAuditoria As DsActividadAuditoria)
            ' Every row in the table is passed to the DAO, with no selection flag and no existence
            ' check. What gets stored depends entirely on what the caller puts in the dataset. An
            ' empty table commits an empty transaction.
            Dim daoPlanAuditoria As IDaoPlanAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanAuditoria)
            Dim daoSql As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                daoSql.BeginTran()
                For Each fila As DsActividadAuditoria.TblActividadAuditoriaRow In dsActividadesAuditoria.TblActividadAuditoria
                    daoPlanAuditoria.GuardarSeleccionActividadesParaPlanAuditoria(fila.idActividadAuditoria, daoSql)
                Next
                daoSql.CommitTran()
            Catch ex As Exception
                daoSql.RollbackTran()
                Throw ex
            Finally
                daoSql.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Almacena el alcance de la auditoria
        ''' </summary>
        ''' <param name="idPlanAuditoria">Identificador del plan de auditoria</param>
        ''' <param name="alcance">Hace referencia al alcance de la auditoria</param>
        ''' <remarks></remarks>
        Public Sub GuardarAlcanceAuditoria(ByVal idPlanAuditoria As Integer, ByVal alcance As String)
            ' This single write runs without an explicit transaction, unlike the multi-row saves.
            Dim daoPlanAuditoria As IDaoPlanAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanAuditoria)
            daoPlanAuditoria.GuardarAlcanceAuditoria(idPlanAuditoria, alcance)
        End Sub

        ''' <summary>
        ''' Consulta los auditores que pueden estar asignados a la auditoria
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="idPlanAuditoria">Identificador del plan de auditoria</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarAuditoresParaAuditoriaPorEmpresa(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsAuditorPlanAuditoria
            Dim daoPlanAuditoria As IDaoPlanAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanAuditoria)
            Return daoPlanAuditoria.ConsultarAuditoresParaAuditoriaPorEmpresa(idEmpresa, idPlanAuditoria)
        End Function

        ''' <summary>
        ''' Almacena los auditores seleccionados para la auditoria
        ''' </summary>
        ''' <param name="dsAuditores">Datos de los auditores</param>
        ''' <remarks></remarks>
        Public Sub GuardarAuditoresSeleccionadosParaAuditoria(ByVal dsAuditores As DsAuditorPlanAuditoria)
            Dim daoPlanAuditoria As IDaoPlanAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanAuditoria)
            Dim daoSql As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                daoSql.BeginTran()
                ' The stored relation is made to follow each row's selection flag. Saving the same
                ' dataset a second time changes nothing. Rows that are selected and already
                ' related, or cleared and not related, are skipped.
                For Each fila As DsAuditorPlanAuditoria.TblAuditorPlanAuditoriaRow In dsAuditores.TblAuditorPlanAuditoria
                    Dim dsRelAuditorPlanAuditoria As DsAuditorPlanAuditoria = daoPlanAuditoria.ConsultarRelacionAuditorPlanAuditoria(fila.idPlanAuditoria, fila.idUsuario)

                    'Cuando el check se selecciona y no existe la relación entonces se inserta
                    If fila.seleccion And dsRelAuditorPlanAuditoria.TblAuditorPlanAuditoria.Count = 0 Then
                        daoPlanAuditoria.GuardarAuditoresAuditoria(fila.idPlanAuditoria, fila.idUsuario, daoSql)
                    Else
                        'Cuando el check no está seleccionado y existe la relación hay que eliminarla
                        If Not fila.seleccion And dsRelAuditorPlanAuditoria.TblAuditorPlanAuditoria.Count > 0 Then
                            daoPlanAuditoria.EliminarAuditoresAuditoria(fila.idPlanAuditoria, fila.idUsuario, daoSql)
                        End If
                    End If
                Next

                daoSql.CommitTran()
            Catch ex As Exception
                ' A failed insert or delete rolls back every change made earlier in the loop. The
                ' connection is closed either way.
                daoSql.RollbackTran()
                Throw ex
            Finally
                daoSql.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Consulta el cronograma de auditoria
        ''' </summary>
        ''' <param name="idPlanAuditoria">Identificador del plan de auditoria</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarCronogramaAuditoria(ByVal idPlanAuditoria As Integer) As DsCronogramaAuditoria
            Dim daoPlanAuditoria As IDaoPlanAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanAuditoria)
            Return daoPlanAuditoria.ConsultarCronogramaAuditoria(idPlanAuditoria)
        End Function

        ''' <summary>
        ''' Almacena la programación de la auditoria
        ''' </summary>
        ''' <param name="dsCronograma">Cronograma de la auditoria</param>
        ''' <remarks></remarks>
        Public Sub GuardarCronogramaAuditoria(ByVal dsCronograma As DsCronogramaAuditoria)
            Dim daoPlanAuditoria As IDaoPlanAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanAuditoria)
            Dim daoSql As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                daoSql.BeginTran()
                For Each fila As DsCronogramaAuditoria.TblCronogramaAuditoriaRow In dsCronograma.TblCronogramaAuditoria
                    ' Insert-or-update for each activity, keyed on plan id and activity id. The
                    ' check runs in the same transaction, so an activity repeated in the dataset
                    ' is inserted once and then updated.
                    Dim dsCronogramaAux As DsCronogramaAuditoria = daoPlanAuditoria.ConsultarExistenciaActividadEnCronograma(fila.idPlanAuditoria, fila.idActividadCronograma, daoSql)
                    If dsCronogramaAux.TblCronogramaAuditoria.Count = 0 Then
                        daoPlanAuditoria.GuardarProgramacionActividadCronograma(fila, daoSql)
                    Else
                        daoPlanAuditoria.ActualizarProgramacionActividadCronograma(fila, daoSql)
                    End If
                Next
                daoSql.CommitTran()
            Catch ex As Exception
                ' A failure on any activity undoes the whole schedule save. The connection is
                ' closed either way.
                daoSql.RollbackTran()
                Throw ex
            Finally
                daoSql.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Guarda el total de horas del cronograma
        ''' </summary>
        ''' <param name="idPlanAuditoria">Identificador del plan de auditoria</param>
        ''' <param name="horaTotal">Total de horas del cronograma</param>
        ''' <remarks></remarks>
        Public Sub GuardarTotalHorasCronograma(ByVal idPlanAuditoria As Integer, ByVal horaTotal As Integer)
            ' The total is stored exactly as the caller passes it; it is not derived here from the
            ' schedule rows. It is written in its own call, outside the transaction used by
            ' GuardarCronogramaAuditoria.
            Dim daoPlanAuditoria As IDaoPlanAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanAuditoria)
            daoPlanAuditoria.GuardarTotalHorasCronograma(idPlanAuditoria, horaTotal)
        End Sub


    End Class
End Namespace
