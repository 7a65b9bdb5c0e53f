' Reads and writes PlanAuditoria rows, treating the row with auditoriaActual = 1 for a company and
' audit type as the current plan. CargarAuditoriaActual locates its own IDataBase through
' LocalizadorAccesoDatos. CambiarAuditoriaActual and AbrirNuevaAuditoria run on an IDataBase the
' caller passes, so both writes can go through one instance. A plan whose flag
' CambiarAuditoriaActual clears drops out of CargarAuditoriaActual, and an inserted plan appears
' there only if its own auditoriaActual is 1.
Imports System.Data
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace PlanAuditoria

    Public Class DaoAuditoria
        Implements AccesoDatos.PlanAuditoria.IDaoAuditoria

        ''' <summary>
        ''' Returns every column of the matching plans, and an empty TblPlanAuditoria when no plan
        ''' is flagged current. Only the first table the query fills is merged.
        ''' </summary>
        Public Function CargarAuditoriaActual(ByVal idEmpresa As Integer, ByVal tipoAuditoria As Integer) As LogicaNegocio.DsPlanAuditoria Implements AccesoDatos.PlanAuditoria.IDaoAuditoria.CargarAuditoriaActual
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM PlanAuditoria WHERE idEmpresa = @idEmpresa AND tipoAuditoria = @tipoAuditoria AND auditoriaActual = 1"
            Dim ds As New DsPlanAuditoria
            Dim dsResult As New DataSet
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@tipoAuditoria", tipoAuditoria)
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblPlanAuditoria.Merge(dsResult.Tables(0))
            Return ds
        End Function

        Public Sub CambiarAuditoriaActual(ByVal idPlanAuditoria As Integer, ByVal db As IDataBase) Implements AccesoDatos.PlanAuditoria.IDaoAuditoria.CambiarAuditoriaActual
            Dim sql As String = "UPDATE PlanAuditoria SET auditoriaActual = 0 WHERE idPlanAuditoria = @idPlanAuditoria"
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

        ''' <summary>
        ''' Only row 0 is inserted: an empty table makes the indexer throw, and so does reading any
        ''' of the five typed columns while it is null. The batch ends with SELECT SCOPE_IDENTITY(),
        ''' so the scalar is the new row's key (for example 15), which is written back into row 0
        ''' and returned.
        ''' </summary>
        Public Function AbrirNuevaAuditoria(ByVal auditoriaActual As LogicaNegocio.DsPlanAuditoria, ByVal db As IDataBase) As Integer Implements AccesoDatos.PlanAuditoria.IDaoAuditoria.AbrirNuevaAuditoria
            Dim sql As String = "INSERT INTO PlanAuditoria (	idEmpresa,	tipoAuditoria,	fechaAuditoria, estado, auditoriaActual) VALUES(	@idEmpresa,	@tipoAuditoria,	@fechaAuditoria, @estado, @auditoriaActual); SELECT SCOPE_IDENTITY(); "
            Dim params(4) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", auditoriaActual.TblPlanAuditoria(0).idEmpresa)
            params(1) = New CmdParameter("@tipoAuditoria", auditoriaActual.TblPlanAuditoria(0).tipoAuditoria)
            params(2) = New CmdParameter("@fechaAuditoria", auditoriaActual.TblPlanAuditoria(0).fechaAuditoria)
            params(3) = New CmdParameter("@estado", auditoriaActual.TblPlanAuditoria(0).estado)
            params(4) = New CmdParameter("@auditoriaActual", auditoriaActual.TblPlanAuditoria(0).auditoriaActual)
            Dim nuevoId As Integer
            nuevoId = CInt(db.ExecuteScalar(sql, CommandType.Text, params))
            auditoriaActual.TblPlanAuditoria(0).idPlanAuditoria = nuevoId
            Return nuevoId
        End Function
    End Class
End Namespace
