' Data access for a plan's improvement-plan records, with one row per chapter, and for the
' improvement actions attached to each row. Queries fill an untyped DataSet whose first table is
' merged into a typed dataset. The two delete methods use the IDataBase passed by the caller, so
' both can run on the caller's connection. The other methods get their own from
' LocalizadorAccesoDatos. Actions refer to their plan row through idPlanMejoramientoAuditoria, and
' the action delete removes exactly the rows that carry that id.
Imports Com.Alvozo.AccesoDatos
Imports System.Data
Imports System.Data.SqlClient
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR
    Public Class DaoPlanMejoramientoAuditoria
        Implements Com.Alvozo.AccesoDatos.AuditoriaSGR.IDaoPlanMejoramientoAuditoria

        ''' <summary>
        ''' Checks whether a chapter already has an improvement-plan row in the given plan. An empty
        ''' table means it does not. Rows are matched on both idCapitulo and idPlanAuditoria.
        ''' </summary>
        Public Function ConsultarExistenciaDeCapituloEnPlanMejoramientoAuditoria(ByVal idCapitulo As Integer, ByVal idPlanAuditoria As Integer) As DsPlanMejoramientoAuditoria Implements AccesoDatos.AuditoriaSGR.IDaoPlanMejoramientoAuditoria.ConsultarExistenciaDeCapituloEnPlanMejoramientoAuditoria
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As New Com.Alvozo.LogicaNegocio.DsPlanMejoramientoAuditoria
            Dim dsTemp As New DataSet
            Dim params() As CmdParameter

            sql = "SELECT * FROM PlanMejoramientoAuditoria WHERE idCapitulo = @idCapitulo AND idPlanAuditoria = @idPlanAuditoria"

            ReDim params(1)
            params(0) = New CmdParameter("@idCapitulo", idCapitulo)
            params(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, params)

            ds.TblPlanMejoramientoAuditoria.Merge(dsTemp.Tables(0))
            Return ds
        End Function


        ''' <summary>
        ''' Lists the actions of one improvement-plan row. Priority and alternative are resolved to
        ''' their description texts, through dp and da respectively.
        ''' </summary>
        Public Function ConsultarAccionesDeMejoraAsociadasACapitulo(ByVal idPlanMejoramientoAuditoria As Integer) As DsAccionMejoramientoCapitulo Implements AccesoDatos.AuditoriaSGR.IDaoPlanMejoramientoAuditoria.ConsultarAccionesDeMejoraAsociadasACapitulo
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As New Com.Alvozo.LogicaNegocio.DsAccionMejoramientoCapitulo
            Dim dsTemp As New DataSet
            Dim params() As CmdParameter

            ' A NULL idEstadoAccion or idEfectividad comes back as 0. The outer join keeps rows
            ' whose plan has no effectiveness set. The inner joins on priority and alternative
            ' drop any action that lacks either of them.
            sql = "SELECT am.idAccionMejoramientoAuditoria, am.descripcionAccion, dp.texto as prioridad, da.texto as alternativa, " & _
                  "am.fechaCompromiso, ISNULL(am.idEstadoAccion, 0) as idEstadoAccion, am.comentario, ISNULL(pm.idEfectividad, 0) as idEfectividad " & _
                  "FROM AccionMejoramientoCapitulo am, AlternativaTratamiento a, PrioridadAccionTratamiento p, DescripcionModificada dp, DescripcionModificada da, PlanMejoramientoAuditoria pm LEFT OUTER JOIN EfectividadTratamiento et ON et.idEfectividad = pm.idEfectividad " & _
                  "WHERE am.idPlanMejoramientoAuditoria = @idPlanMejoramientoAuditoria " & _
                  "AND am.idPrioridad = p.idPrioridad " & _
                  "AND p.idDescripcion = dp.idDescripcion " & _
                  "AND am.idAlternativa = a.idAlternativa " & _
                  "AND a.idDescripcion = da.idDescripcion " & _
                  "AND am.idPlanMejoramientoAuditoria = pm.idPlanMejoramientoAuditoria " & _
                  "ORDER BY am.idAccionMejoramientoAuditoria"

            ReDim params(0)
            params(0) = New CmdParameter("@idPlanMejoramientoAuditoria", idPlanMejoramientoAuditoria)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, params)

            ds.TblAccionMejoramientoCapitulo.Merge(dsTemp.Tables(0))

            Return ds
        End Function


        ''' <summary>
        ''' Removes every action attached to the given improvement-plan row, using the caller's db.
        ''' </summary>
        Public Sub EliminarAccionesAsociadasACapituloPorIdPlanMejoramientoAuditoria(ByVal idPlanMejoramientoAuditoria As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements AccesoDatos.AuditoriaSGR.IDaoPlanMejoramientoAuditoria.EliminarAccionesAsociadasACapituloPorIdPlanMejoramientoAuditoria
            Dim sql As String
            Dim params() As CmdParameter

            sql = "DELETE FROM AccionMejoramientoCapitulo WHERE idPlanMejoramientoAuditoria = @idPlanMejoramientoAuditoria"

            ReDim params(0)
            params(0) = New CmdParameter("@idPlanMejoramientoAuditoria", idPlanMejoramientoAuditoria)

            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub


        ''' <summary>
        ''' Removes the improvement-plan row itself. Actions are stored separately and are deleted
        ''' by EliminarAccionesAsociadasACapituloPorIdPlanMejoramientoAuditoria.
        ''' </summary>
        Public Sub EliminarActividadEnPlanMejoramientoBcp(ByVal idPlanMejoramientoAuditoria As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements AccesoDatos.AuditoriaSGR.IDaoPlanMejoramientoAuditoria.EliminarActividadEnPlanMejoramientoBcp
            Dim sql As String
            Dim params() As CmdParameter

            sql = "DELETE FROM PlanMejoramientoAuditoria WHERE idPlanMejoramientoAuditoria = @idPlanMejoramientoAuditoria"

            ReDim params(0)
            params(0) = New CmdParameter("@idPlanMejoramientoAuditoria", idPlanMejoramientoAuditoria)

            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub


        ''' <summary>
        ''' Adds a chapter to a plan's improvement plan for a company. The method returns nothing,
        ''' so the new row's id has to be read back with
        ''' ConsultarExistenciaDeCapituloEnPlanMejoramientoAuditoria for the same chapter and plan.
        ''' </summary>
        Public Sub AdicionarCapituloEnPlanMejoramientoAuditoria(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer, ByVal idCapitulo As Integer) Implements AccesoDatos.AuditoriaSGR.IDaoPlanMejoramientoAuditoria.AdicionarCapituloEnPlanMejoramientoAuditoria
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim params() As CmdParameter

            sql = "INSERT INTO PlanMejoramientoAuditoria (" & _
                  "	idEmpresa," & _
                  "	idCapitulo, idPlanAuditoria" & _
                  ") " & _
                  "VALUES(" & _
                  "	@idEmpresa," & _
                  "	@idCapitulo, @idPlanAuditoria); " & _
                  "SELECT SCOPE_IDENTITY(); "

            ReDim params(2)
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idCapitulo", idCapitulo)
            params(2) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

            ' ExecuteCommand is used here, so the value selected by SCOPE_IDENTITY is not returned
            ' to the caller.
            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub


        ''' <summary>
        ''' Returns all improvement-plan rows of one plan, which is every chapter added to it. An
        ''' empty table means none exist yet.
        ''' </summary>
        Public Function ConsultarExistenciaPlanMejoramientoAuditoriaParaCumplNormas(ByVal idPlanAuditoria As Integer) As LogicaNegocio.DsPlanMejoramientoAuditoria Implements AccesoDatos.AuditoriaSGR.IDaoPlanMejoramientoAuditoria.ConsultarExistenciaPlanMejoramientoAuditoriaParaCumplNormas
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As New Com.Alvozo.LogicaNegocio.DsPlanMejoramientoAuditoria
            Dim dsTemp As New DataSet
            Dim params() As CmdParameter

            sql = "SELECT * FROM PlanMejoramientoAuditoria WHERE idPlanAuditoria = @idPlanAuditoria"

            ReDim params(0)
            params(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, params)

            ds.TblPlanMejoramientoAuditoria.Merge(dsTemp.Tables(0))
            Return ds
        End Function


        ''' <summary>
        ''' Saves the effectiveness of one chapter's actions. The row is matched on plan and
        ''' chapter, not on idPlanMejoramientoAuditoria, so every row with that pair is updated.
        ''' </summary>
        Public Sub GuardarEfectividadAccionesPorCapituloEnEjecucionCumplNormas(ByVal fila As DsPlanMejoramientoAuditoria.TblPlanMejoramientoAuditoriaRow) Implements AccesoDatos.AuditoriaSGR.IDaoPlanMejoramientoAuditoria.GuardarEfectividadAccionesPorCapituloEnEjecucionCumplNormas
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim params() As CmdParameter

            sql = "UPDATE PlanMejoramientoAuditoria " & _
                  "SET idEfectividad = @idEfectividad " & _
                  "WHERE idPlanAuditoria = @idPlanAuditoria " & _
                  "AND idCapitulo = @idCapitulo "

            ReDim params(2)
            params(0) = New CmdParameter("@idPlanAuditoria", fila.idPlanAuditoria)
            params(1) = New CmdParameter("@idCapitulo", fila.idCapitulo)

            ' An effectiveness of 0 is stored as NULL. The actions query reads NULL back as 0, so
            ' saving 0 and then reloading gives 0 again.
            If fila.idEfectividad = 0 Then
                params(2) = New CmdParameter("@idEfectividad", DBNull.Value)
            Else
                params(2) = New CmdParameter("@idEfectividad", fila.idEfectividad)
            End If

            db.ExecuteCommand(sql, Data.CommandType.Text, params)
        End Sub

    End Class
End Namespace
