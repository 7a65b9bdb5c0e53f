' Data access for audit plans: reads and writes the plan itself, its objectives, activities,
' auditors and schedule in SQL tables, using IDataBase from LocalizadorAccesoDatos. Most queries
' fill a plain DataSet and merge its first table into the matching typed DataSet table, which is
' what they return. Methods that open their own IDataBase stand alone. The link, selection and
' schedule writers, plus two of the lookups, use the IDataBase the caller passes in, so a caller
' can group them with its own calls on that same instance. The Consultar lookups report whether a
' link row exists; the insert and delete methods do no such check themselves.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanAuditoria
Imports Com.Alvozo.LogicaNegocio

Namespace PlanAuditoria

    Public Class DaoPlanAuditoria

        Implements IDaoPlanAuditoria

#Region "[ Caso 131 ]"

        ''' <summary>
        ''' Returns every objective of the company, whether or not it belongs to the plan. The
        ''' idPlanAudObjetivo column tells them apart: it holds the objective's own id when the plan
        ''' links it and 0 otherwise. Example: the company has objectives 3, 5 and 7, and the plan
        ''' links only 5; the rows are 3→0, 5→5 and 7→0, ordered by id.
        ''' </summary>
        Public Function ConsultarObjetivosAudPorEmpresaAndPertenecenAPlan(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsObjetivoAuditoria Implements IDaoPlanAuditoria.ConsultarObjetivosAudPorEmpresaAndPertenecenAPlan

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The plan filter sits in the ON clause, not in WHERE, so objectives with no link row
            ' for this plan still come back with a null join. ISNULL then turns that null into 0.
            ' Moving the filter to WHERE would drop every unselected objective.
            Dim sql As String = "SELECT oa.*, ISNULL (po.idObjetivoAuditoria, 0) as idPlanAudObjetivo " & _
                                     "FROM ObjetivoAuditoria oa " & _
                                        "LEFT OUTER JOIN PlanAuditoriaObjetivo po ON oa.idObjetivoAuditoria = po.idObjetivoAuditoria AND po.idPlanAuditoria = @idPlanAuditoria " & _
                                      "WHERE oa.idEmpresa = @idEmpresa " & _
                                        "ORDER BY oa.idObjetivoAuditoria"

            Dim dsObjetivoAuditoria As New DsObjetivoAuditoria
            Dim ds As New DataSet
            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idEmpresa", idEmpresa)
            args(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            ' Only the first result table is used. DataTable.Merge matches columns by name, and by
            ' default it adds any result column the typed table lacks instead of dropping it.
            dsObjetivoAuditoria.TblObjetivoAuditoria.Merge(ds.Tables(0))
            Return dsObjetivoAuditoria

        End Function

        ''' <summary>
        ''' Returns all columns of the one plan row. The table is empty when no plan has that id.
        ''' </summary>
        Public Function ConsultarDatosGeneralesPlanAuditoria(ByVal idPlanAuditoria As Integer) As DsPlanAuditoria Implements IDaoPlanAuditoria.ConsultarDatosGeneralesPlanAuditoria

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT pa.* " & _
                                     "FROM PlanAuditoria pa " & _
                                      "WHERE pa.idPlanAuditoria = @idPlanAuditoria"

            Dim dsAlcanceAuditoria As New DsPlanAuditoria
            Dim ds As New DataSet
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            dsAlcanceAuditoria.TblPlanAuditoria.Merge(ds.Tables(0))
            Return dsAlcanceAuditoria
        End Function

        ''' <summary>
        ''' Returns every activity of the given audit type, whatever its seleccion value, together
        ''' with its description text. The comma join acts as an inner join, so an activity whose
        ''' idDescripcion has no DescripcionModificada row is left out.
        ''' </summary>
        Function ConsultarActividadesSeleccionadasParaAuditoria(ByVal tipoAuditoria As Integer) As DsActividadAuditoria Implements IDaoPlanAuditoria.ConsultarActividadesSeleccionadasParaAuditoria

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT aa.*, dm.texto as Actividad " & _
                                       "FROM ActividadAuditoria aa, DescripcionModificada dm " & _
                                         "WHERE(aa.tipoAuditoria = @tipoAuditoria) " & _
                                          "AND aa.idDescripcion = dm.idDescripcion"

            Dim dsActividadAuditoria As New DsActividadAuditoria
            Dim ds As New DataSet
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@tipoAuditoria", tipoAuditoria)

            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            dsActividadAuditoria.TblActividadAuditoria.Merge(ds.Tables(0))
            Return dsActividadAuditoria
        End Function

        ''' <summary>
        ''' Runs on the caller's IDataBase. An empty table means the objective is not linked to the
        ''' plan. GuardarSeleccionObjetivoParaPlanAuditoria itself does not check for an existing
        ''' link before inserting.
        ''' </summary>
        Function ConsultarRelacionPlanAuditoriaObjetivoAuditoria(ByVal idPlanAuditoria As Integer, ByVal idObjetivoAuditoria As Integer, ByVal db As IDataBase) As DsPlanAuditoriaObjetivo Implements IDaoPlanAuditoria.ConsultarRelacionPlanAuditoriaObjetivoAuditoria

            Dim sql As String = "SELECT * FROM PlanAuditoriaObjetivo WHERE(idPlanAuditoria = @idPlanAuditoria) AND idObjetivoAuditoria = @idObjetivoAuditoria"

            Dim dsPlanAuditoriaObjetivo As New DsPlanAuditoriaObjetivo
            Dim ds As New DataSet
            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            args(1) = New CmdParameter("@idObjetivoAuditoria", idObjetivoAuditoria)

            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            dsPlanAuditoriaObjetivo.TblPlanAuditoriaObjetivo.Merge(ds.Tables(0))
            Return dsPlanAuditoriaObjetivo
        End Function

        ''' <summary>
        ''' Adds one plan–objective link. Nothing in this method stops a second identical row from
        ''' being inserted.
        ''' </summary>
        Sub GuardarSeleccionObjetivoParaPlanAuditoria(ByVal idObjetivoAuditoria As Integer, ByVal idPlanAuditoria As Integer, _
                                                      ByVal db As IDataBase) Implements IDaoPlanAuditoria.GuardarSeleccionObjetivoParaPlanAuditoria

            Dim sql As String = "INSERT INTO PlanAuditoriaObjetivo (	idPlanAuditoria,	idObjetivoAuditoria" & _
                                ") " & _
                                "VALUES(" & _
                                "	@idPlanAuditoria," & _
                                "	@idObjetivoAuditoria); SELECT SCOPE_IDENTITY(); "

            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            args(1) = New CmdParameter("@idObjetivoAuditoria", idObjetivoAuditoria)

            ' ExecuteScalar returns the SCOPE_IDENTITY value, but it is discarded here, so the
            ' caller never receives the new row's id.
            db.ExecuteScalar(sql, CommandType.Text, args)
        End Sub

        ''' <summary>
        ''' Removes every link row for this plan and objective pair, including duplicates. The
        ''' DELETE simply matches zero rows when no link exists.
        ''' </summary>
        Sub EliminarSeleccionObjetivoParaPlanAuditoria(ByVal idObjetivoAuditoria As Integer, ByVal idPlanAuditoria As Integer, _
                                                       ByVal db As IDataBase) Implements IDaoPlanAuditoria.EliminarSeleccionObjetivoParaPlanAuditoria

            Dim sql As String = "DELETE FROM PlanAuditoriaObjetivo WHERE idPlanAuditoria = @idPlanAuditoria AND idObjetivoAuditoria = @idObjetivoAuditoria"

            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            args(1) = New CmdParameter("@idObjetivoAuditoria", idObjetivoAuditoria)

            db.ExecuteCommand(sql, CommandType.Text, args)
        End Sub

        ''' <summary>
        ''' Sets the selection flag on the ActividadAuditoria row itself. The flag is not tied to
        ''' any plan, so it is shared by every plan that reads activities of that type.
        ''' </summary>
        Sub GuardarSeleccionActividadesParaPlanAuditoria(ByVal idActividadAuditoria As Integer, _
                                                         ByVal db As IDataBase) Implements IDaoPlanAuditoria.GuardarSeleccionActividadesParaPlanAuditoria

            Dim sql As String = "UPDATE ActividadAuditoria SET seleccion = 1 WHERE idActividadAuditoria = @idActividadAuditoria"

            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idActividadAuditoria", idActividadAuditoria)

            db.ExecuteCommand(sql, CommandType.Text, args)
        End Sub

        ''' <summary>
        ''' Clears the flag on all activities of the type. Run before the per-activity
        ''' GuardarSeleccionActividadesParaPlanAuditoria calls, this replaces the old selection; run
        ''' after them, it would undo them.
        ''' </summary>
        Sub EliminarActividadesSeleccionadasParaPlanAuditoriaAnterior(ByVal tipoAuditoria As Integer, _
                                                                      ByVal db As IDataBase) Implements IDaoPlanAuditoria.EliminarActividadesSeleccionadasParaPlanAuditoriaAnterior

            Dim sql As String = "UPDATE ActividadAuditoria SET seleccion = 0 WHERE tipoAuditoria = @tipoAuditoria"

            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@tipoAuditoria", tipoAuditoria)

            db.ExecuteCommand(sql, CommandType.Text, args)
        End Sub

        ''' <summary>
        ''' Opens its own IDataBase, so this update runs apart from any IDataBase a caller is using
        ''' for the other writers.
        ''' </summary>
        Sub GuardarAlcanceAuditoria(ByVal idPlanAuditoria As Integer, ByVal alcance As String) Implements IDaoPlanAuditoria.GuardarAlcanceAuditoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "UPDATE PlanAuditoria SET alcance = @alcance WHERE idPlanAuditoria = @idPlanAuditoria"

            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            args(1) = New CmdParameter("@alcance", alcance)

            db.ExecuteCommand(sql, CommandType.Text, args)
        End Sub

        ''' <summary>
        ''' Lists the company's users whose idPerfil is 11 or 12, with idAuditorPlan set to 0 for
        ''' those not yet assigned to this plan. Under SQL Server rules, CONVERT to VARCHAR with no
        ''' length keeps at most 30 characters of each name part. A NULL first or last name makes
        ''' the combined name NULL under default settings.
        ''' </summary>
        Public Function ConsultarAuditoresParaAuditoriaPorEmpresa(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsAuditorPlanAuditoria Implements IDaoPlanAuditoria.ConsultarAuditoresParaAuditoriaPorEmpresa

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT u.idUsuario, (CONVERT(VARCHAR,u.nombreUsuario) + " & _
                                "' ' + CONVERT(VARCHAR,u.apellidoUsuario)) as nombre, ISNULL (a.idAuditorPlan, 0 ) as idAuditorPlan " & _
                                "FROM Usuario u LEFT OUTER JOIN AuditorPlanAuditoria a ON u.idUsuario = a.idUsuario AND a.idPlanAuditoria = @idPlanAuditoria " & _
                                "WHERE u.idEmpresa = @idEmpresa AND (u.idPerfil = 11  OR u.idPerfil = 12)"


            Dim dsAuditorPlanAuditoria As New DsAuditorPlanAuditoria
            Dim ds As New DataSet
            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            args(1) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            dsAuditorPlanAuditoria.TblAuditorPlanAuditoria.Merge(ds.Tables(0))
            Return dsAuditorPlanAuditoria
        End Function

        ''' <summary>
        ''' Opens its own IDataBase, while GuardarAuditoresAuditoria and EliminarAuditoresAuditoria
        ''' use the caller's. An empty table means the user is not assigned to the plan.
        ''' </summary>
        Function ConsultarRelacionAuditorPlanAuditoria(ByVal idPlanAuditoria As Integer, ByVal idUsuario As Integer) As DsAuditorPlanAuditoria Implements IDaoPlanAuditoria.ConsultarRelacionAuditorPlanAuditoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM AuditorPlanAuditoria WHERE(idPlanAuditoria = @idPlanAuditoria) AND idUsuario = @idUsuario"

            Dim dsAuditorPlanAuditoria As New DsAuditorPlanAuditoria
            Dim ds As New DataSet
            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            args(1) = New CmdParameter("@idUsuario", idUsuario)

            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            dsAuditorPlanAuditoria.TblAuditorPlanAuditoria.Merge(ds.Tables(0))
            Return dsAuditorPlanAuditoria
        End Function

        ''' <summary>
        ''' Inserts one auditor assignment, with no duplicate check. The identity value from
        ''' SCOPE_IDENTITY is discarded.
        ''' </summary>
        Sub GuardarAuditoresAuditoria(ByVal idPlanAuditoria As Integer, ByVal idUsuario As Integer, _
                                                       ByVal db As IDataBase) Implements IDaoPlanAuditoria.GuardarAuditoresAuditoria

            Dim sql As String = "INSERT INTO AuditorPlanAuditoria (	idPlanAuditoria,	idUsuario" & _
                                ") " & _
                                "VALUES(" & _
                                "	@idPlanAuditoria," & _
                                "	@idUsuario); SELECT SCOPE_IDENTITY(); "

            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            args(1) = New CmdParameter("@idUsuario", idUsuario)

            db.ExecuteScalar(sql, CommandType.Text, args)
        End Sub

        ''' <summary>
        ''' Deletes every assignment row for this plan and user pair.
        ''' </summary>
        Sub EliminarAuditoresAuditoria(ByVal idPlanAuditoria As Integer, ByVal idUsuario As Integer, _
                                                      ByVal db As IDataBase) Implements IDaoPlanAuditoria.EliminarAuditoresAuditoria
            Dim sql As String = "DELETE FROM AuditorPlanAuditoria WHERE idPlanAuditoria = @idPlanAuditoria AND idUsuario = @idUsuario"

            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            args(1) = New CmdParameter("@idUsuario", idUsuario)

            db.ExecuteCommand(sql, CommandType.Text, args)
        End Sub

        ''' <summary>
        ''' Returns every schedule activity with its description text and the hours set for this
        ''' plan. The hours are 0 when the plan has no CronogramaAuditoria row for the activity.
        ''' Example: activity 4 has a row with hora 6 for plan 9 and activity 5 has none, so they
        ''' come back as 6 and 0. A stored NULL hora also shows as 0.
        ''' </summary>
        Public Function ConsultarCronogramaAuditoria(ByVal idPlanAuditoria As Integer) As DsCronogramaAuditoria Implements IDaoPlanAuditoria.ConsultarCronogramaAuditoria

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The explicit LEFT OUTER JOIN binds to ActividadCronograma before the comma join with
            ' DescripcionModificada. That is why its ON clause refers only to ac and c. Keeping
            ' the plan test inside ON keeps activities that are not yet scheduled.
            Dim sql As String = "SELECT ac.idActividadCronograma, d.idDescripcion, d.texto as Actividad, ISNULL(c.hora, 0) as hora " & _
                                "FROM DescripcionModificada d, ActividadCronograma ac" & _
                                    " LEFT OUTER JOIN CronogramaAuditoria c ON c.idActividadCronograma = ac.idActividadCronograma AND c.idPlanAuditoria = @idPlanAuditoria " & _
                                "WHERE ac.idDescripcion = d.idDescripcion"

            Dim dsCronogramaAuditoria As New DsCronogramaAuditoria
            Dim ds As New DataSet
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            dsCronogramaAuditoria.TblCronogramaAuditoria.Merge(ds.Tables(0))
            Return dsCronogramaAuditoria

        End Function

        ''' <summary>
        ''' Runs on the caller's IDataBase. The two writers below split on whether a row exists:
        ''' Guardar always inserts, even if a row is already there, while Actualizar changes only
        ''' existing rows and has no effect when none match.
        ''' </summary>
        Function ConsultarExistenciaActividadEnCronograma(ByVal idPlanAuditoria As Integer, ByVal idActividadCronograma As Integer, ByVal db As IDataBase) As DsCronogramaAuditoria Implements IDaoPlanAuditoria.ConsultarExistenciaActividadEnCronograma

            Dim sql As String = "SELECT * FROM CronogramaAuditoria WHERE(idPlanAuditoria = @idPlanAuditoria) AND idActividadCronograma = @idActividadCronograma"

            Dim dsCronogramaAuditoria As New DsCronogramaAuditoria
            Dim ds As New DataSet
            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            args(1) = New CmdParameter("@idActividadCronograma", idActividadCronograma)

            db.ExecuteQuery(ds, sql, CommandType.Text, args)
            dsCronogramaAuditoria.TblCronogramaAuditoria.Merge(ds.Tables(0))
            Return dsCronogramaAuditoria
        End Function

        ''' <summary>
        ''' Reads the plan id, activity id and hours from the typed row. A typed row property throws
        ''' StrongTypingException if its column holds DBNull, so each of these three values must be
        ''' set.
        ''' </summary>
        Sub GuardarProgramacionActividadCronograma(ByVal fila As DsCronogramaAuditoria.TblCronogramaAuditoriaRow, _
                                                   ByVal db As IDataBase) Implements IDaoPlanAuditoria.GuardarProgramacionActividadCronograma

            Dim sql As String = "INSERT INTO CronogramaAuditoria (	idPlanAuditoria,	idActividadCronograma, hora" & _
                                ") " & _
                                "VALUES(" & _
                                "	@idPlanAuditoria," & _
                                "	@idActividadCronograma, " & _
                                "@hora); SELECT SCOPE_IDENTITY(); "

            Dim args(2) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", fila.idPlanAuditoria)
            args(1) = New CmdParameter("@idActividadCronograma", fila.idActividadCronograma)
            args(2) = New CmdParameter("@hora", fila.hora)

            ' The identity value returned by the query is ignored.
            db.ExecuteScalar(sql, CommandType.Text, args)
        End Sub

        ''' <summary>
        ''' Changes only hora, on every row for this plan and activity pair. When no row exists,
        ''' nothing is written.
        ''' </summary>
        Sub ActualizarProgramacionActividadCronograma(ByVal fila As DsCronogramaAuditoria.TblCronogramaAuditoriaRow, _
                                                   ByVal db As IDataBase) Implements IDaoPlanAuditoria.ActualizarProgramacionActividadCronograma

            Dim sql As String = "UPDATE CronogramaAuditoria SET hora = @hora WHERE idPlanAuditoria = @idPlanAuditoria AND idActividadCronograma = @idActividadCronograma"

            Dim args(2) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", fila.idPlanAuditoria)
            args(1) = New CmdParameter("@idActividadCronograma", fila.idActividadCronograma)
            args(2) = New CmdParameter("@hora", fila.hora)

            db.ExecuteCommand(sql, CommandType.Text, args)
        End Sub

        ''' <summary>
        ''' Stores the total hours exactly as the caller computed them. Nothing here recomputes them
        ''' from CronogramaAuditoria, so the caller must keep the total in step with the schedule.
        ''' </summary>
        Sub GuardarTotalHorasCronograma(ByVal idPlanAuditoria As Integer, ByVal horaTotal As Integer) Implements IDaoPlanAuditoria.GuardarTotalHorasCronograma

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "UPDATE PlanAuditoria SET totalHoras = @horaTotal WHERE idPlanAuditoria = @idPlanAuditoria "

            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            args(1) = New CmdParameter("@horaTotal", horaTotal)

            db.ExecuteCommand(sql, CommandType.Text, args)
        End Sub

        ''' <summary>
        ''' Calls the stored procedure and returns its DataSet without merging it into a typed
        ''' DataSet. The number of tables and their columns are therefore whatever
        ''' SP_ReporteMemorandoPlaneacion returns.
        ''' </summary>
        Public Function ReporteMemorandoPlaneacionAuditoria(ByVal idPlanAuditoria As Integer) As DataSet Implements IDaoPlanAuditoria.ReporteMemorandoPlaneacionAuditoria

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SP_ReporteMemorandoPlaneacion"

            Dim ds As New DataSet
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

            db.ExecuteQuery(ds, sql, CommandType.StoredProcedure, args)

            Return ds

        End Function

#End Region

    End Class

End Namespace
