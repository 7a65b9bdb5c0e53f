' Reads and writes PlanMejoramientoBcp rows, each tying a critical activity to a monitoring round
' for a company, along with the AccionMejoramientoBcp actions hung on those rows. Lookups obtain
' their own IDataBase from LocalizadorAccesoDatos, run a parameterized SELECT into a plain DataSet
' and merge its first table into a typed dataset that is returned. Writes that take a db argument
' run on whatever IDataBase the caller passes, so the caller can run several of them on one
' database object it manages. The methods differ mainly in their SQL text and in which typed table
' receives the rows.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Namespace PlanContinuidadNegocio
Public Class DaoPlanMejoramientoBcp
    Implements IDaoPlanMejoramientoBcp


#Region " Implementación IDaoPlanMejoramientoBcp "


    ''' <summary>
    ''' Returns the plan rows matching both ids. An empty TblPlanMejoramientoBcp means no plan row
    ''' exists yet for that activity and monitoring round.
    ''' </summary>
    Public Function ConsultarExistenciaDeActividadEnPlanMejoramientoBcp(ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer) As LogicaNegocio.DsPlanMejoramientoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoPlanMejoramientoBcp.ConsultarExistenciaDeActividadEnPlanMejoramientoBcp
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String

        sql = "SELECT * FROM PlanMejoramientoBcp WHERE idActividadCritica = @idActividadCritica AND idMonitoreoBcp = @idMonitoreoBcp"

        Dim dsPlanMejoramientoBcp As New DsPlanMejoramientoBcp
        Dim ds As New DataSet
        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idActividadCritica", idActividadCritica)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        ' Merge copies the rows of the untyped result into the typed table. With DataTable.Merge's
        ' default schema handling, result columns missing from the typed table are added rather
        ' than dropped.
        dsPlanMejoramientoBcp.TblPlanMejoramientoBcp.Merge(ds.Tables(0))
        Return dsPlanMejoramientoBcp
    End Function

    ''' <summary>
    ''' Inserts one plan row for the company, activity and monitoring round. The method does no
    ''' existence check of its own; ConsultarExistenciaDeActividadEnPlanMejoramientoBcp answers that
    ''' question for the same pair of ids.
    ''' </summary>
    Public Sub AdicionarActividadEnPlanMejoramientoBcp(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal idActividadCritica As Integer) Implements AccesoDatos.PlanContinuidadNegocio.IDaoPlanMejoramientoBcp.AdicionarActividadEnPlanMejoramientoBcp
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String

        sql = "INSERT INTO PlanMejoramientoBcp " & _
                  "(" & _
                  "	idEmpresa," & _
                  "	idActividadCritica, idMonitoreoBcp) VALUES(" & _
                  "	@idEmpresa," & _
                  "	@idActividadCritica, @idMonitoreoBcp); SELECT SCOPE_IDENTITY(); "

        Dim parameters(2) As CmdParameter
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@idActividadCritica", idActividadCritica)
        parameters(2) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteCommand(sql, CommandType.Text, parameters)

    End Sub

    ''' <summary>
    ''' Returns the AccionMejoramientoBcp rows for one plan id. An unknown id yields an empty typed
    ''' table, not Nothing.
    ''' </summary>
    Public Function ConsultarAccionesDeMejoraAsociadasAActidivad(ByVal idPlanMejoramientoBcp As Integer) As LogicaNegocio.DsAccionMejoramientoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoPlanMejoramientoBcp.ConsultarAccionesDeMejoraAsociadasAActidivad
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String

        sql = "SELECT * FROM AccionMejoramientoBcp WHERE idPlanMejoramientoBcp = @idPlanMejoramientoBcp"

        Dim dsAccionMejoramientoBcp As New DsAccionMejoramientoBcp
        Dim ds As New DataSet
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idPlanMejoramientoBcp", idPlanMejoramientoBcp)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsAccionMejoramientoBcp.TblAccionMejoramientoBcp.Merge(ds.Tables(0))
        Return dsAccionMejoramientoBcp
    End Function

    ''' <summary>
    ''' Deletes a single plan row by its key using the caller's IDataBase. The actions linked to
    ''' that row are deleted by EliminarAccionesAsociadasAActividadPorIdPlanMejoramientoBcp, which
    ''' takes the same id and db.
    ''' </summary>
    Public Sub EliminarActividadEnPlanMejoramientoBcp(ByVal idPlanMejoramientoBcp As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.PlanContinuidadNegocio.IDaoPlanMejoramientoBcp.EliminarActividadEnPlanMejoramientoBcp
        Dim sql As String

        sql = "DELETE FROM PlanMejoramientoBcp WHERE idPlanMejoramientoBcp = @idPlanMejoramientoBcp"

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idPlanMejoramientoBcp", idPlanMejoramientoBcp)

        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Selects plan rows whose monitoring id equals neither argument: with 4 and 5, rows for rounds
    ''' 3 or 6 come back while rows for 4 and 5 do not. Rows whose idMonitoreoBcp is NULL are
    ''' excluded too, because NOT over an unknown comparison is not true.
    ''' </summary>
    Public Function ConsultarActividadesDePlanQueNoEstanEnMonitoreoActualNiAnterior(ByVal idMonitoreoAnterior As Integer, ByVal idMonitoreoBcp As Integer) As LogicaNegocio.DsAccionMejoramientoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoPlanMejoramientoBcp.ConsultarActividadesDePlanQueNoEstanEnMonitoreoActualNiAnterior
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String

        sql = "SELECT * FROM PlanMejoramientoBcp WHERE  " & _
                "NOT (idMonitoreoBcp = @idMonitoreoAnterior OR idMonitoreoBcp = @idMonitoreoBcp)"

        Dim dsPlanMejoramientoBcp As New DsAccionMejoramientoBcp
        Dim ds As New DataSet
        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idMonitoreoAnterior", idMonitoreoAnterior)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsPlanMejoramientoBcp.TblAccionMejoramientoBcp.Merge(ds.Tables(0))
        Return dsPlanMejoramientoBcp
    End Function

    ''' <summary>
    ''' Lists activities of the given company and monitoring round that have a plan row, with the
    ''' existing-protection text and the colour of the risk level. The tables are joined by
    ''' conditions in WHERE, which acts as an inner join, so an activity missing any link in the
    ''' chain (monitoring entry, protection, description or level) produces no row.
    ''' </summary>
    Public Function ConsultarActividadesQueRequierenPlanMejoramiento(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As LogicaNegocio.DsActividadMonitoreo Implements AccesoDatos.PlanContinuidadNegocio.IDaoPlanMejoramientoBcp.ConsultarActividadesQueRequierenPlanMejoramiento
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String

        ' Only protections whose valorProteccion is not 1 are kept. ISNULL turns a plan row with
        ' no effectiveness recorded yet into idEfectividad 0, so this column never arrives as
        ' DBNull. An activity with several matching monitoring entries yields one row per entry,
        ' and ORDER BY keeps them together.
        sql = "SELECT pm.idPlanMejoramientoBcp, " & _
                       "a.idActividadCritica, " & _
                       "a.descripcionActividad, " & _
                       "dm.texto as protExistente, " & _
                       "n.colorNivel, " & _
                       "ISNULL(pm.idEfectividad, 0) as idEfectividad " & _
                "FROM ActividadCritica a, " & _
                    "PlanMejoramientoBcp pm, " & _
                    "ActividadMonitoreoBcp am, " & _
                    "ProtExistenteRiesgoResidualEmpresa pe, " & _
                    "ProtExistenteRiesgoResidual p, " & _
                    "DescripcionModificada dm, " & _
                    "NivelRiesgo n " & _
                "WHERE pm.idEmpresa = @idEmpresa " & _
                    "AND pm.idMonitoreoBcp = @idMonitoreoBcp " & _
                    "AND pm.idMonitoreoBcp = am.idMonitoreoBcp " & _
                    "AND am.idActividadCritica = a.idActividadCritica " & _
                    "AND am.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
                    "AND pe.idDescripcionPE = dm.idDescripcion " & _
                    "AND pe.idProteccion = p.idProteccion " & _
                    "AND p.valorProteccion <> 1 " & _
                    "AND p.idNivel = n.idNivel " & _
                    "AND pm.idActividadCritica = a.idActividadCritica " & _
                "ORDER BY a.idActividadCritica"

        Dim dsActividadMonitoreo As New DsActividadMonitoreo
        Dim ds As New DataSet
        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsActividadMonitoreo.TblActividadMonitoreo.Merge(ds.Tables(0))
        Return dsActividadMonitoreo
    End Function

    ''' <summary>
    ''' Writes the effectiveness held in one TblActividadMonitoreo row to every plan row with that
    ''' row's activity and monitoring ids. It runs on the caller's IDataBase, so it can sit
    ''' alongside other writes the caller makes on the same object.
    ''' </summary>
    Public Sub GuardarEfectividadAccionesPorActividad(ByVal fila As Com.Alvozo.LogicaNegocio.DsActividadMonitoreo.TblActividadMonitoreoRow, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.PlanContinuidadNegocio.IDaoPlanMejoramientoBcp.GuardarEfectividadAccionesPorActividad
        Dim sql As String

        sql = "UPDATE PlanMejoramientoBcp " & _
           "SET idEfectividad = @idEfectividad " & _
           "WHERE idActividadCritica = @idActividadCritica AND idMonitoreoBcp = @idMonitoreoBcp"

        Dim parameters(2) As CmdParameter
        parameters(0) = New CmdParameter("@idActividadCritica", fila.idActividadCritica)
        parameters(1) = New CmdParameter("@idMonitoreoBcp", fila.idMonitoreoBcp)
        parameters(2) = New CmdParameter("@idEfectividad", fila.idEfectividad)

        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Removes every AccionMejoramientoBcp row of one plan. Zero matching rows is not an error; the
    ''' DELETE simply affects nothing.
    ''' </summary>
    Public Sub EliminarAccionesAsociadasAActividadPorIdPlanMejoramientoBcp(ByVal idPlanMejoramientoBcp As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.PlanContinuidadNegocio.IDaoPlanMejoramientoBcp.EliminarAccionesAsociadasAActividadPorIdPlanMejoramientoBcp

        Dim sql As String

        sql = "DELETE FROM AccionMejoramientoBcp " & _
            "WHERE idPlanMejoramientoBcp = @idPlanMejoramientoBcp"

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idPlanMejoramientoBcp", idPlanMejoramientoBcp)

        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

#End Region

End Class

End Namespace
