' Business-level operations on non-compliance reasons for audit plans, exposed through one lazily
' created shared instance. Each method fetches the IDaoMotivoIncumplimientoSGR from
' LocalizadorAccesoDatos on every call and hands its arguments to the DAO method of the same name,
' returning typed DataSets or counts. Write methods also fetch an IDataBase, open a transaction,
' pass that same object to every DAO call so all changes share it, then commit, or roll back and
' rethrow, and always close it. Deleting and saving a reason first run a check that can throw
' ExceptionLogicaNegocio before any transaction is opened.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR

Namespace GestorAuditoriaSGR
    Public Class GestorMotivoIncumplimientoSGR
        'Instancia que hace referencia a la misma clase
        Private Shared instance As GestorMotivoIncumplimientoSGR = Nothing

        ''' <summary>
        ''' Private, so instances can only come from getInstance.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Creates the instance on the first call and returns that same object on every later call.
        ''' </summary>
        Public Shared Function getInstance() As GestorMotivoIncumplimientoSGR
            If IsNothing(instance) Then
                instance = New GestorMotivoIncumplimientoSGR
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Reasons for a guide within an audit plan, returned as the DAO builds them with no
        ''' filtering or validation here.
        ''' </summary>
        Public Function ConsultarMotivosPorIdGuiaAndIdPlanAuditoria(ByVal idGuia As Integer, _
                                                                     ByVal idPlanAuditoria As Integer) _
                                                                      As LogicaNegocio.DsMotivoIncumplimientoSgr
            ' The DAO is looked up on each call instead of being kept in a field, so every call
            ' uses whatever the locator supplies at that moment.
            Dim daoMotivosSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Return daoMotivosSGR.ConsultarMotivosPorIdGuiaAndIdPlanAuditoria(idGuia, idPlanAuditoria)
        End Function

        ''' <summary>
        ''' Deletes a reason only when no office/control relation still points to it, otherwise
        ''' refuses with a business error.
        ''' </summary>
        Public Sub EliminarMotivoIncumplimientoSgrParaAuditoria(ByVal idMotivoIncumplimientoSgr As Integer)
            Dim daoMotivosSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)

            ' The count is read outside any transaction, before the delete starts.
            Dim contMotivo As Integer = daoMotivosSGR.ContarMotivoIncumplimientoEnOficinaMotivoIncumpControlAuditoria(idMotivoIncumplimientoSgr)

            ' Any positive count blocks the delete: with a count of 2 the method throws and never
            ' opens a transaction, so nothing is changed.
            If (contMotivo > 0) Then
                Dim ex As New ExceptionLogicaNegocio
                Dim err As New ErrorLogicaNegocio
                ' The reason id is passed as the format argument of the resource message.
                err.Descripcion = String.Format(My.Resources.DescripcionErrores.MotivoIncumplimientoRelacionadoConGuia, idMotivoIncumplimientoSgr)
                ex.agregarError(err)
                Throw ex
            Else
                'Se obtiene el objeto de gestión de las transacciones
                Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                ' Begin, delete, commit and close all happen in this order on the one database
                ' object; the DAO gets that object so its delete runs inside this transaction.
                Try
                    database.BeginTran()
                    daoMotivosSGR.EliminarMotivoIncumplimiento(idMotivoIncumplimientoSgr, database)
                    database.CommitTran()
                Catch ex As Exception
                    ' On any error the delete is undone before the exception goes back to the
                    ' caller, and Finally still closes the connection.
                    database.RollbackTran()
                    Throw ex
                Finally
                    'Se cierra la conexión
                    database.Close()
                End Try
            End If

        End Sub

        ''' <summary>
        ''' Brings the office-to-reason relations in line with the rows of dsMotivo, where
        ''' seleccionado is the desired state and a nonzero idOficinaMotIncumpAuditoria means a
        ''' relation already exists.
        ''' </summary>
        Public Sub GuardarRelacionOficinaMotivoIncumplimientoParaAuditoriaSgr(ByVal dsMotivo As LogicaNegocio.DsMotivoIncumplimientoSgr)

            'Se obtiene el objeto de gestión de las transacciones
            Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Both services are obtained before the transaction so the loop can reuse the same
            ' database object for every insert and delete.
            Dim daoMotivosSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            ' All rows are processed in one transaction, so a failure on any row also undoes the
            ' inserts and deletes already made for earlier rows.
            Try
                database.BeginTran()

            ' Four cases per row: selected with id 0 inserts, selected with id 12 does nothing,
            ' unselected with id 12 deletes relation 12, unselected with id 0 does nothing.
            For Each rowMotivoSgr As LogicaNegocio.DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow In dsMotivo.TblMotivoIncumplimientoSgr
                'Se verifica si el motivo fue seleccionado
                If rowMotivoSgr.seleccionado Then
                    'Se verifica si el motivo ya fue agregado
                    If rowMotivoSgr.idOficinaMotIncumpAuditoria = 0 Then
                        'Se guarda la relacion de oficina y motivo
                        daoMotivosSGR.InsertarRelacionOficinaMotivoIncumplimientoParaAuditoriaSGR(rowMotivoSgr, database)
                    End If
                ElseIf Not rowMotivoSgr.seleccionado Then
                    'Se verifica si el motivo estaba relacionado con la oficina
                    If rowMotivoSgr.idOficinaMotIncumpAuditoria <> 0 Then
                        'Se elimina relación  de oficina y motivo
                        daoMotivosSGR.EliminarRelacionOficinaMotivoIncumplimientoParaAuditoriaSGR(rowMotivoSgr.idOficinaMotIncumpAuditoria, database)
                    End If
                End If
            Next
                ' Committed only after every row has been handled; an empty table begins and
                ' commits with no changes.
                database.CommitTran()
            Catch ex As Exception
                database.RollbackTran()
                Throw ex
            Finally
                database.Close()
            End Try
        End Sub

        ''' <summary>
        ''' One reason looked up by its id.
        ''' </summary>
        Public Function ConsultarMotivoIncumplimientoSGRParaAuditoria(ByVal idMotivoIncumplimientoSgr As Integer) As LogicaNegocio.DsMotivoIncumplimientoSgr
            Dim daoMotivosSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Return daoMotivosSGR.ConsultarMotivoIncumplimientoSGRParaAuditoria(idMotivoIncumplimientoSgr)
        End Function

        ''' <summary>
        ''' Saves a reason after checking that no other reason in the same audit plan has the same
        ''' text.
        ''' </summary>
        Public Sub GuardarMotivoIncumplimientoParaAuditoriaSGR(ByVal motivo As LogicaNegocio.DsMotivoIncumplimientoSgr)
            Dim daoMotivoIncumplimientoSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            ' Only row 0 of the input is used for the check, so the table must hold at least one
            ' row or indexing it throws.
            Dim ds As LogicaNegocio.DsMotivoIncumplimientoSgr = daoMotivoIncumplimientoSGR.ConsultarMotivoIncumplimientoPorMotivoAndIdPlanAuditoria(motivo.TblMotivoIncumplimientoSgr(0).motivo, motivo.TblMotivoIncumplimientoSgr(0).idPlanAuditoria)
            ' Valida que el motivo no exista para la misma auditoria
            If ds.TblMotivoIncumplimientoSgr.Count > 0 AndAlso ds.TblMotivoIncumplimientoSgr(0).idMotivoIncumplimientoSgr <> motivo.TblMotivoIncumplimientoSgr(0).idMotivoIncumplimientoSgr Then
                ' A match counts as a duplicate only when its id differs: saving id 5 whose text
                ' equals reason 7's throws, while a match on id 5 itself passes, so re-saving an
                ' unchanged text is allowed.
                Dim ex As New ExceptionLogicaNegocio
                Dim err As New ErrorLogicaNegocio
                err.Descripcion = String.Format(My.Resources.DescripcionErrores.MotivoIncumplimientoYaExiste, motivo.TblMotivoIncumplimientoSgr(0).motivo)
                ex.agregarError(err)
                Throw ex
            Else
                ' The database object is fetched only once the duplicate check has passed.
                Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                Try
                    database.BeginTran()
                    ' The whole dataset goes to the DAO, although the duplicate check above looked
                    ' only at its first row.
                    daoMotivoIncumplimientoSGR.GuardarMotivoIncumplimientoParaAuditoria(motivo, database)
                    database.CommitTran()
                Catch ex As Exception
                    ' Rolls back and rethrows, and Finally closes the connection whether or not
                    ' the save succeeded.
                    database.RollbackTran()
                    Throw ex
                Finally
                    database.Close()
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Reasons for an audit plan, filtered by the given reason type as the DAO interprets it.
        ''' </summary>
        Public Function ConsultarMotivosIncumplimientoParaAuditoria(ByVal idPlanAuditoria As Integer, ByVal tipoMotivo As Integer) As LogicaNegocio.DsMotivoIncumplimientoSgr
            Dim daoMotivoIncumplimientoSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Return daoMotivoIncumplimientoSGR.ConsultarMotivosIncumplimientoParaAuditoria(idPlanAuditoria, tipoMotivo)
        End Function

        ''' <summary>
        ''' Count from the DAO of how often a reason is recorded against controls for one office
        ''' study, read outside any transaction.
        ''' </summary>
        Public Function ConsultarNumeroVecesDeMotivoIncControlEnOficina(ByVal idEstudioOficinaAuditoria As Integer, ByVal idMotivoIncumplimiento As Integer) As Integer
            Dim daoMotivoIncumplimientoSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Return daoMotivoIncumplimientoSGR.ConsultarNumeroVecesDeMotivoIncControlEnOficina(idEstudioOficinaAuditoria, idMotivoIncumplimiento)
        End Function

        ''' <summary>
        ''' Causes recorded for a finding within a threat study, returned as a reason dataset.
        ''' </summary>
        Public Function ConsultarCausasDeHallazgoPorAmenazaAndOficina(ByVal idHallazgoCumplimientoControl As Integer, ByVal idEstudioAmenaza As Integer) As LogicaNegocio.DsMotivoIncumplimientoSgr
            Dim daoMotivoIncumplimientoSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Return daoMotivoIncumplimientoSGR.ConsultarCausasDeHallazgoPorAmenazaAndOficina(idHallazgoCumplimientoControl, idEstudioAmenaza)
        End Function

        ''' <summary>
        ''' Controls linked to a given cause, finding and threat study, returned in the
        ''' guide/control dataset type rather than the reason dataset.
        ''' </summary>
        Public Function ConsultarControlesAsociadosCausaIncumpliemiento(ByVal idHallazgoCumplimientoControl As Integer, ByVal idMotivoIncumplimientoSgr As Integer, _
                                                                        ByVal idEstudioAmenaza As Integer) As LogicaNegocio.DsGuiaAutoaseguramientoControl
            Dim daoMotivoIncumplimientoSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Return daoMotivoIncumplimientoSGR.ConsultarControlesAsociadosCausaIncumpliemiento(idHallazgoCumplimientoControl, idMotivoIncumplimientoSgr, idEstudioAmenaza)
        End Function

        ''' <summary>
        ''' Non-compliances for a threat study within an audit plan, from the control-compliance
        ''' side.
        ''' </summary>
        Public Function ConsultarIncumplimientosPorAmenazaAndAuditoriaCumplControles(ByVal idEstudioAmenaza As Integer, ByVal idPlanAuditoria As Integer) As LogicaNegocio.DsMotivoIncumplimientoSgr
            Dim daoMotivoIncumplimientoSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Return daoMotivoIncumplimientoSGR.ConsultarIncumplimientosPorAmenazaAndAuditoriaCumplControles(idEstudioAmenaza, idPlanAuditoria)
        End Function

        ''' <summary>
        ''' Same as the guide/plan lookup above, but through the DAO query for the norm-compliance
        ''' audit.
        ''' </summary>
        Public Function ConsultarMotivosPorIdGuiaAndIdPlanAuditoriaParaCumplNormas(ByVal idGuia As Integer, _
                                                                                   ByVal idPlanAuditoria As Integer) _
                                                                      As LogicaNegocio.DsMotivoIncumplimientoSgr
            Dim daoMotivosSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Return daoMotivosSGR.ConsultarMotivosPorIdGuiaAndIdPlanAuditoriaParaCumplNormas(idGuia, idPlanAuditoria)
        End Function

        ''' <summary>
        ''' Follows the same four-case sync as the control-compliance version in one transaction,
        ''' but calls the norm-compliance insert and delete DAO methods.
        ''' </summary>
        Public Sub GuardarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormas(ByVal dsMotivo As LogicaNegocio.DsMotivoIncumplimientoSgr)

            'Se obtiene el objeto de gestión de las transacciones
            Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' As in the control version, both services are fetched before the transaction so every
            ' row shares one database object.
            Dim daoMotivosSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Try
                ' Rows before a failing one are rolled back together with it.
                database.BeginTran()

            For Each rowMotivoSgr As LogicaNegocio.DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow In dsMotivo.TblMotivoIncumplimientoSgr
                'Se verifica si el motivo fue seleccionado
                If rowMotivoSgr.seleccionado Then
                    'Se verifica si el motivo ya fue agregado
                    If rowMotivoSgr.idOficinaMotIncumpAuditoria = 0 Then
                        'Se guarda la relacion de oficina y motivo
                        daoMotivosSGR.InsertarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormasSGR(rowMotivoSgr, database)
                    End If
                ElseIf Not rowMotivoSgr.seleccionado Then
                    'Se verifica si el motivo estaba relacionado con la oficina
                    If rowMotivoSgr.idOficinaMotIncumpAuditoria <> 0 Then
                        'Se elimina relación  de oficina y motivo
                        daoMotivosSGR.EliminarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormasSGR(rowMotivoSgr.idOficinaMotIncumpAuditoria, database)
                    End If
                End If
            Next
                ' Commit happens once, after the loop, so the table is applied all at once or not
                ' at all.
                database.CommitTran()
            Catch ex As Exception
                database.RollbackTran()
                Throw ex
            Finally
                ' Closed in Finally so the connection is released after both commit and rollback.
                database.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Count from the DAO of how often a reason is recorded against norms for one audit office.
        ''' </summary>
        Public Function ConsultarNumeroVecesDeMotivoIncNormaEnOficina(ByVal idOficinaAuditoria As Integer, ByVal idMotivoIncumplimientoSgr As Integer) As Integer
            Dim daoMotivoIncumplimientoSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Return daoMotivoIncumplimientoSGR.ConsultarNumeroVecesDeMotivoIncNormaEnOficina(idOficinaAuditoria, idMotivoIncumplimientoSgr)
        End Function

        ''' <summary>
        ''' Causes recorded for an audit office within a chapter.
        ''' </summary>
        Public Function ConsultarCausasDeHallazgoPorCapituloAndOficina(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As LogicaNegocio.DsMotivoIncumplimientoSgr
            Dim daoMotivoIncumplimientoSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Return daoMotivoIncumplimientoSGR.ConsultarCausasDeHallazgoPorCapituloAndOficina(idOficinaAuditoria, idCapitulo)
        End Function

        ''' <summary>
        ''' Norms linked to a given cause for an office and chapter, returned in the
        ''' guide/norm-compliance dataset type.
        ''' </summary>
        Public Function ConsultarNormasAsociadasCausaIncumpliemiento(ByVal idMotivoIncumplimientoSgr As Integer, ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) As LogicaNegocio.DsGuiaGuiaCumplimientoNorma
            Dim daoMotivoIncumplimientoSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Return daoMotivoIncumplimientoSGR.ConsultarNormasAsociadasCausaIncumpliemiento(idMotivoIncumplimientoSgr, idOficinaAuditoria, idCapitulo)
        End Function

        ''' <summary>
        ''' Non-compliances for a chapter within an audit plan, from the norm-compliance side.
        ''' </summary>
        Public Function ConsultarIncumplimientosPorCapituloAndAuditoriaCumplNormas(ByVal idCapitulo As Integer, ByVal idPlanAuditoria As Integer) As LogicaNegocio.DsMotivoIncumplimientoSgr
            Dim daoMotivoIncumplimientoSGR As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Return daoMotivoIncumplimientoSGR.ConsultarIncumplimientosPorCapituloAndAuditoriaCumplNormas(idCapitulo, idPlanAuditoria)
        End Function

    End Class

End Namespace
