' Reads and renames the probability levels of a company. A level links the company's
' ProbabilidadEmpresa row to its description text in DescripcionModificada and to its numeric
' value in Probabilidad. Only probabilities whose idMetodo matches the company's method are kept.
' Updates touch only the description text.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Namespace ConfiguracionElementoSGR
Public Class DaoProbabilidad
    Implements IDaoProbabilidad

    Public Function ConsultarProbabilidad(ByVal idEmpresa As Integer) As DsProbabilidad Implements AccesoDatos.ConfiguracionElementoSGR.IDaoProbabilidad.ConsultarProbabilidad
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The joins are implicit inner joins, so a level missing any link is dropped. DESC lists
        ' the highest valorProbabilidad first, for example 5, 3, 1. "WHERE" and "AND" are glued to
        ' the parentheses with no space, which is valid only because the parentheses separate the
        ' tokens.
        Dim sqlCmd As String = "SELECT " & _
                               "   pe.idProbabilidadEmpresa, d.texto, p.valorProbabilidad, pe.idDescripcion, p.idProbabilidad " & _
                               "FROM " & _
                               " DescripcionModificada d, " & _
                               " ProbabilidadEmpresa pe, " & _
                               " Probabilidad p, " & _
                               " Empresa e " & _
                               "WHERE" & _
                               "(pe.idDescripcion = d.idDescripcion)" & _
                               "AND pe.idProbabilidad = p.idProbabilidad " & _
                               "AND p.idMetodo = e.idMetodo " & _
                               "AND pe.idEmpresa = e.idEmpresa " & _
                               "AND pe.idEmpresa = @idEmpresa " & _
                               "ORDER BY p.valorProbabilidad DESC"

        Dim tblProbabilidad As New DsProbabilidad
        Dim probabilidad As DataSet = New DataSet
        db.ExecuteQuery(probabilidad, sqlCmd, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa))
        ' The merge fills texto and valorProbabilidad by column name, alongside the three id
        ' columns.
        tblProbabilidad.tblProbabilidad.Merge(probabilidad.Tables(0))
        Return tblProbabilidad
    End Function

    Public Function ActualizarProbabilidad(ByVal fila As DsProbabilidad.tblProbabilidadRow, ByVal db As AccesoDatos.IDataBase) As Object Implements AccesoDatos.ConfiguracionElementoSGR.IDaoProbabilidad.ActualizarProbabilidad

        ' Renames the level by changing its shared description text. The row is returned
        ' unchanged, typed as Object.
        Dim sqlCmd As String = "UPDATE DescripcionModificada SET texto = @texto WHERE idDescripcion = @idDescripcion"
        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idDescripcion", fila.idDescripcion)
        parameters(1) = New CmdParameter("@texto", fila.texto)
        db.ExecuteCommand(sqlCmd, CommandType.Text, parameters)

        Return fila
    End Function

    Public Function ConsultarProbabilidadPordescripcionProbabilidadAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsProbabilidad Implements AccesoDatos.ConfiguracionElementoSGR.IDaoProbabilidad.ConsultarProbabilidadPordescripcionProbabilidadAndidEmpresa
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Selects only pe2.*, so texto and valorProbabilidad stay empty in the merged rows. The
        ' dm.idEmpresa condition also requires the description itself to belong to the company.
        Dim sqlCmd As String = "SELECT pe2.* FROM ProbabilidadEmpresa pe2,DescripcionModificada dm, Probabilidad p, Empresa e " &
                               "WHERE pe2.idEmpresa = @idEmpresa " &
                               "AND dm.idEmpresa = pe2.idEmpresa " &
                               "AND dm.idDescripcion = pe2.idDescripcion " &
                               "AND p.idProbabilidad = pe2.idProbabilidad " &
                               "AND e.idEmpresa = pe2.idEmpresa " &
                               "AND p.idMetodo = e.idMetodo " &
                               "AND dm.texto = @descripcion "
        Dim tblProbabilidad As New DsProbabilidad
        Dim probabilidad As DataSet = New DataSet
        ' The text match is exact. An empty result means the company's method has no level with
        ' that description.
        db.ExecuteQuery(probabilidad, sqlCmd, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@descripcion", descripcion))
        tblProbabilidad.tblProbabilidad.Merge(probabilidad.Tables(0))
        Return tblProbabilidad
    End Function
End Class
End Namespace
