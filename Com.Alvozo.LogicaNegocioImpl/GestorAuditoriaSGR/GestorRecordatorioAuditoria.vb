' Manages audit reminders tied to a standards-compliance improvement action, together with the
' funcionario links alerted by each reminder. Reads pass straight to IDaoRecordatorioAuditoria.
' Writes follow a fixed pattern: open a transaction on the IDataBase from LocalizadorAccesoDatos,
' pass it to each DAO write, and commit. On any exception they roll back and rethrow, and they
' close the connection in Finally. Saving a reminder first rejects a duplicate. Alerted
' funcionarios are saved by a separate call in which each row carries its own
' idRecordatorioAuditoria.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio

Namespace GestorAuditoriaSGR
    ''' <summary>
    ''' Uses the same lazy single-instance pattern: a private constructor, with the instance created
    ''' on the first getInstance call.
    ''' </summary>
    Public Class GestorRecordatorioAuditoria

        Private Shared instance As GestorRecordatorioAuditoria = Nothing

        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorRecordatorioAuditoria
            If (IsNothing(instance)) Then
                instance = New GestorRecordatorioAuditoria
            End If
            Return instance
        End Function

        Public Function ConsultarRecordatoriosAsociadosAccionMejoramientoCumplNormas(ByVal idAccionMejoramientoAuditoria As Integer) As DsRecordatorioAuditoria
            Dim daoRecordatorioAuditoria As IDaoRecordatorioAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioAuditoria)
            Return daoRecordatorioAuditoria.ConsultarRecordatoriosAsociadosAccionMejoramientoCumplNormas(idAccionMejoramientoAuditoria)
        End Function

        ''' <summary>
        ''' Removes the links between the reminder and each alerted funcionario before removing the
        ''' reminder row itself. All of this happens in one transaction, so a failure part way rolls
        ''' back every removal.
        ''' </summary>
        Public Sub EliminarRecordatorioAccionMejCumplNormas(ByVal idRecordatorioAuditoria As Integer)
            Dim daoRecordatorioAuditoria As IDaoRecordatorioAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioAuditoria)
            Dim objDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim dsRecordatorios As DsRecordatorioAuditoria

            Try
                objDataBase.BeginTran()

                ' The list of alerted funcionarios is read without objDataBase. Each link is then
                ' deleted through the open transaction.
                dsRecordatorios = daoRecordatorioAuditoria.ConsultarFuncionariosAlertadosPorRecordatorioAuditoria(idRecordatorioAuditoria)
                For Each rwRecordatorio As DsRecordatorioAuditoria.TblRecordatorioAuditoriaRow In dsRecordatorios.TblRecordatorioAuditoria
                    daoRecordatorioAuditoria.EliminarFuncionarioAlertadadoEnAccionMejoramiento(idRecordatorioAuditoria, rwRecordatorio.idFuncionario, objDataBase)
                Next
                daoRecordatorioAuditoria.EliminarRecordatorioAudCumplNormas(idRecordatorioAuditoria, objDataBase)

                objDataBase.CommitTran()
            Catch ex As Exception
                objDataBase.RollbackTran()
                Throw ex
            Finally
                objDataBase.Close()
            End Try
        End Sub

        Public Function ConsultarRecordatorioAuditoriaCumplNormasPorId(ByVal idRecordatorioAuditoria As Integer) As DsRecordatorioAuditoria
            Dim daoRecordatorioAuditoria As IDaoRecordatorioAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioAuditoria)
            Return daoRecordatorioAuditoria.ConsultarRecordatorioAuditoriaCumplNormasPorId(idRecordatorioAuditoria)
        End Function

        Public Function ConsultarFuncionariosAlertadosPorRecordatorioAccionMejCumplNormas(ByVal idRecordatorioAuditoria As Integer) As DsRecordatorioAuditoria
            Dim daoRecordatorioAuditoria As IDaoRecordatorioAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioAuditoria)
            Return daoRecordatorioAuditoria.ConsultarFuncionariosAlertadosPorRecordatorioAuditoria(idRecordatorioAuditoria)
        End Function

        ''' <summary>
        ''' Only the first row of recordatorio is read, so the dataset must hold at least one row.
        ''' An existing reminder with the same idAccionMejoramientoAuditoria, asuntoAlerta and
        ''' mensajeAlerta is allowed only when it is the same reminder. For example, saving id 7
        ''' when the match is id 7 passes, while a match with id 5 throws.
        ''' </summary>
        Public Function GuardarRecordatorioAudCumplNorma(ByVal recordatorio As DsRecordatorioAuditoria) As Integer
            Dim daoRecordatorioAuditoria As IDaoRecordatorioAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioAuditoria)
            Dim objDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim idRecordatorio As Integer
            Dim dsValidador As DsRecordatorioAuditoria = daoRecordatorioAuditoria.ConsultarRecordatorioPorAccionAndAsuntoAndMensaje(recordatorio.TblRecordatorioAuditoria(0).idAccionMejoramientoAuditoria, recordatorio.TblRecordatorioAuditoria(0).asuntoAlerta, recordatorio.TblRecordatorioAuditoria(0).mensajeAlerta)
            If dsValidador.TblRecordatorioAuditoria.Count > 0 Then
                If dsValidador.TblRecordatorioAuditoria(0).idRecordatorioAuditoria <> recordatorio.TblRecordatorioAuditoria(0).idRecordatorioAuditoria Then
                    ' This exception is raised before BeginTran, so no transaction is started and
                    ' nothing is written.
                    Dim objError As ErrorLogicaNegocio
                    Dim objExcepcion As New ExceptionLogicaNegocio
                    objError = New ErrorLogicaNegocio
                    objError.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorRecordatorioRepetido)
                    objExcepcion.agregarError(objError)
                    Throw objExcepcion
                End If
            End If

            Try
                objDataBase.BeginTran()

                ' The id returned by the DAO for the saved reminder is what the method returns
                ' after the commit.
                idRecordatorio = daoRecordatorioAuditoria.GuardarRecordatorioParaAudCumplNormas(recordatorio, objDataBase)

                objDataBase.CommitTran()
            Catch ex As Exception
                objDataBase.RollbackTran()
                Throw ex
            Finally
                objDataBase.Close()
            End Try

            Return idRecordatorio
        End Function

        ''' <summary>
        ''' Brings the alert links in line with each row's seleccion flag. A selected funcionario
        ''' with no link gets one, and an unselected funcionario that has a link loses it. Rows that
        ''' already match are left alone, so repeating a call with the same data changes nothing.
        ''' </summary>
        Public Sub GuardarFuncionariosAlertadosEnAudCumplNormas(ByVal funcionarioAlertado As DsRecordatorioAuditoria)
            Dim daoRecordatorioAuditoria As IDaoRecordatorioAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioAuditoria)
            Dim objDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim dsValidadorRecordatorioFuncionario As DsRecordatorioAuditoria
            For Each funcionario As DsRecordatorioAuditoria.TblRecordatorioAuditoriaRow In funcionarioAlertado.TblRecordatorioAuditoria
                ' The existence check runs before this row's transaction opens and without
                ' objDataBase.
                dsValidadorRecordatorioFuncionario = daoRecordatorioAuditoria.ConsultarExistenciaRelacionRecordatorioFuncionarioParaCumplNormas(funcionario.idRecordatorioAuditoria, funcionario.idFuncionario)

                ' Each row gets its own transaction, commit and Close. If a later row fails, only
                ' that row is rolled back and earlier rows stay committed. The exception is then
                ' rethrown, so the remaining rows are not processed.
                Try
                    objDataBase.BeginTran()

                    If funcionario.seleccion = True Then
                        If dsValidadorRecordatorioFuncionario.TblRecordatorioAuditoria.Count = 0 Then
                            daoRecordatorioAuditoria.GuardarFuncionarioAlertado(funcionario.idRecordatorioAuditoria, funcionario.idFuncionario, objDataBase)
                        End If
                    Else
                        If dsValidadorRecordatorioFuncionario.TblRecordatorioAuditoria.Count > 0 Then
                            daoRecordatorioAuditoria.EliminarFuncionarioAlertadadoEnAccionMejoramiento(funcionario.idRecordatorioAuditoria, funcionario.idFuncionario, objDataBase)
                        End If
                    End If

                    objDataBase.CommitTran()
                Catch ex As Exception
                    objDataBase.RollbackTran()
                    Throw ex
                Finally
                    objDataBase.Close()
                End Try
            Next
        End Sub

    End Class
End Namespace
