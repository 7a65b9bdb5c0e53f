' Reads evaluation methods from the MetodoEvaluacion table, either one by idMetodo or all of them.
' Each read gets an IDataBase through LocalizadorAccesoDatos and merges the first result table
' into a new DsMetodoEvaluacion.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionEmpresa
    Public Class DaoMetodoEvaluacion
        Implements IDaoMetodoEvaluacion
        
        Public Function ConsultarMetodoEvaluacionPoridMetodo(ByVal idMetodo As Integer) As LogicaNegocio.DsMetodoEvaluacion Implements AccesoDatos.ConfiguracionEmpresa.IDaoMetodoEvaluacion.ConsultarMetodoEvaluacionPoridMetodo
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM MetodoEvaluacion WHERE idMetodo = @idMetodo"
            Dim metodoEvaluacion As New DsMetodoEvaluacion
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idMetodo", idMetodo)
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, System.Data.CommandType.Text, parameters)
            ' Only the first result table is merged into the typed table.
            metodoEvaluacion.TblMetodoEvaluacion.Merge(ds.Tables(0))
            Return metodoEvaluacion
        End Function
        Public Function ObtenerMetodo() As LogicaNegocio.DsMetodoEvaluacion Implements AccesoDatos.ConfiguracionEmpresa.IDaoMetodoEvaluacion.ObtenerMetodo
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM MetodoEvaluacion"
            Dim metodoEvaluacion As New DsMetodoEvaluacion
            Dim ds As New DataSet
            ' This query has no filter, so the ExecuteQuery overload without parameters is used
            ' and every MetodoEvaluacion row is returned.
            db.ExecuteQuery(ds, sql, System.Data.CommandType.Text)
            metodoEvaluacion.TblMetodoEvaluacion.Merge(ds.Tables(0))
            Return metodoEvaluacion
        End Function
    End Class
End Namespace
