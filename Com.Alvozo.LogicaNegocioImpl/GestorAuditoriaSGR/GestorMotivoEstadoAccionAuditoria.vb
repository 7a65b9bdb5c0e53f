' Business-layer singleton for status reasons attached to improvement actions, used only in the
' standard-compliance case. Queries, the delete and the count go straight to the DAO. Saving a
' single reason first rejects text that a different reason under the same action already uses,
' then writes inside a transaction. Saving selections writes every row's flag in one transaction,
' so either all rows are applied or none are.
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

Namespace GestorAuditoriaSGR
    Public Class GestorMotivoEstadoAccionAuditoria
        ''' <summary>
        ''' Set once by getInstance and reused by every caller afterwards.
        ''' </summary>
        Private Shared instance As GestorMotivoEstadoAccionAuditoria = Nothing

        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorMotivoEstadoAccionAuditoria
            ' The first call creates the object and later calls return it. The class has no
            ' instance fields.
            If IsNothing(instance) Then
                instance = New GestorMotivoEstadoAccionAuditoria()
            End If
            Return instance
        End Function
        '--------------------------------------------------------------------------------------------------------------------------
        'Descripción: Consulta los motivos de estado solo para cumplimiento de normas
        '--------------------------------------------------------------------------------------------------------------------------
        Public Function ConsultarMotivosDeEstadoPorAccionMejoramientoParaCumplNormas(idAccionMejoramientoAuditoria As Integer) As DsMotivoEstadoAccionAuditoria
            ' Returns the reasons exactly as the DAO delivers them for this action.
            Dim daoMotivoEstadoAccionAuditoria As IDaoMotivoEstadoAccionAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoAccionAuditoria)
            Return daoMotivoEstadoAccionAuditoria.ConsultarMotivosDeEstadoPorAccionMejoramientoParaCumplNormas(idAccionMejoramientoAuditoria)
        End Function
        '---------------------------------------------------------------------------------------------------------------
        ' Descripción: Elimina el motivo de estado para la recomendación Solo para el caso de cumplimiento de normas
        '---------------------------------------------------------------------------------------------------------------
        Public Sub EliminarMotivoEstadoAccionMejCumplNormas(idMotivoEstadoAccionAuditoria As Integer)
            ' The delete runs without a transaction or handle from this layer and without checking
            ' that the id exists.
            Dim daoMotivoEstadoAccionAuditoria As IDaoMotivoEstadoAccionAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoAccionAuditoria)
            daoMotivoEstadoAccionAuditoria.EliminarMotivoEstadoAccionMejCumplNormas(idMotivoEstadoAccionAuditoria)
        End Sub
        '--------------------------------------------------------------------------------------------------------------------------
        'Descripción: Consulta el motivo de estado por id solo para Cumplimiento de normas
        '--------------------------------------------------------------------------------------------------------------------------
        Public Function ConsultaMotivoEstadoAccionMejCumplNormasPorId(idMotivoEstadoAccionAuditoria As Integer) As DsMotivoEstadoAccionAuditoria
            ' The id goes to the DAO as given, and its dataset is returned.
            Dim daoMotivoEstadoAccionAuditoria As IDaoMotivoEstadoAccionAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoAccionAuditoria)
            Return daoMotivoEstadoAccionAuditoria.ConsultaMotivoEstadoAccionMejCumplNormasPorId(idMotivoEstadoAccionAuditoria)
        End Function
        '-----------------------------------------------------------------------------------------------------------------------------
        'Descripción:Guarda un motivo de estado para la recomendación. Solo para  el caso de cumplimiento de normas
        '----------------------------------------------------------------------------------------------------------------------------
        Public Sub GuardarMotivoEstadoAccionMejCumplNormas(motivoEstado As DsMotivoEstadoAccionAuditoria)
            ' Only row 0 of the incoming dataset is checked and saved. An empty table throws on
            ' indexing.
            Dim daoMotivoEstadoAccionAuditoria As IDaoMotivoEstadoAccionAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoAccionAuditoria)
            ' Obtained at the start, but BeginTran is called only after the duplicate check
            ' passes.
            Dim dataBase As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim dsMotivoEstado As DsMotivoEstadoAccionAuditoria
            ' The action id goes first and the reason text second, the reverse of the order in the
            ' DAO method's name.
            dsMotivoEstado = daoMotivoEstadoAccionAuditoria.ConsultarMotivoPorDescripcionAndAccionMejoramientoParaCumplNormas(motivoEstado.TblMotivoEstadoAccionAuditoria(0).idAccionMejoramientoAuditoria, motivoEstado.TblMotivoEstadoAccionAuditoria(0).motivo)
            ' A conflict needs a match that belongs to another id. For example, editing reason 4
            ' with its own text passes, while the same text stored as reason 6 throws.
            If (dsMotivoEstado.TblMotivoEstadoAccionAuditoria.Count > 0 _
                    AndAlso dsMotivoEstado.TblMotivoEstadoAccionAuditoria(0).idMotivoEstadoAccionAuditoria _
                    <> motivoEstado.TblMotivoEstadoAccionAuditoria(0).idMotivoEstadoAccionAuditoria) Then
                ' The message is the MotivoEstadoRecomendacionYaExiste resource with the rejected
                ' reason text filled in.
                Dim exceptionLogica As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.MotivoEstadoRecomendacionYaExiste, motivoEstado.TblMotivoEstadoAccionAuditoria(0).motivo)
                exceptionLogica.agregarError(error1)
                Throw exceptionLogica
            End If
            Try
                ' Only the DAO write runs inside the transaction. The duplicate lookup above runs
                ' outside it.
                dataBase.BeginTran()
                daoMotivoEstadoAccionAuditoria.GuardarMotivoEstadoAccionMejCumplNormas(motivoEstado, dataBase)
                dataBase.CommitTran()
            Catch ex As Exception
                ' Rollback comes before the re-throw, so the failed save leaves nothing committed.
                dataBase.RollbackTran()
                Throw ex
            Finally
                ' Runs after both commit and rollback.
                dataBase.Close()
            End Try
        End Sub

        '------------------------------------------------------------------------------------------------------------
        'Descripción: Guarda los motivos de estado seleccionados y deselecciona los no seleccionados para cumplimiento de normas
        '------------------------------------------------------------------------------------------------------------

        Public Sub GuardarSeleccionEstadoAccionParaCumplNormas(dsMotivoEstado As DsMotivoEstadoAccionAuditoria)
            ' Every row in the dataset is written, not only the changed ones.
            Dim daoMotivoEstadoAccionAuditoria As IDaoMotivoEstadoAccionAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoAccionAuditoria)
            ' A single handle serves the whole loop, so all rows share one transaction.
            Dim dataBase As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim tblMotivoEstado As DsMotivoEstadoAccionAuditoria.TblMotivoEstadoAccionAuditoriaRow
            Try
                ' With an empty table, the transaction opens and commits with no writes.
                dataBase.BeginTran()
                For Each tblMotivoEstado In dsMotivoEstado.TblMotivoEstadoAccionAuditoria
                    ' Each row's id and seleccionado value are sent, whatever that value is, so
                    ' cleared rows are written just like checked ones.
                    daoMotivoEstadoAccionAuditoria.GuardarSeleccionMotivoEstadoParaAccionCumplNormas(tblMotivoEstado.idMotivoEstadoAccionAuditoria, tblMotivoEstado.seleccionado, dataBase)
                Next
                ' The commit comes only after the last row, so a failure on any row undoes the
                ' rows already written.
                dataBase.CommitTran()
            Catch ex As Exception
                ' On a failure in any row, the rollback discards every row before the exception
                ' propagates.
                dataBase.RollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try
        End Sub
        '-------------------------------------------------------------------------------------------------------
        'Descripción: Consulta el numero de recomendaciones  para un estado dado y un plan de auditoría dado
        '-----------------------------------------------------------------------------------------------------
        Public Function ConsultarNumeroAccionesMejoramientoPorIdEstadoAccionParaCumplNormas(idEstadoAccion As Integer, idPlanAuditoria As Integer) As Integer
            ' Both ids go to the DAO unchanged, and the integer it returns becomes the result.
            Dim daoMotivoEstadoAccionAuditoria As IDaoMotivoEstadoAccionAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoAccionAuditoria)
            Return daoMotivoEstadoAccionAuditoria.ConsultarNumeroAccionesMejoramientoPorIdEstadoAccionParaCumplNormas(idEstadoAccion, idPlanAuditoria)
        End Function
    End Class
End Namespace
