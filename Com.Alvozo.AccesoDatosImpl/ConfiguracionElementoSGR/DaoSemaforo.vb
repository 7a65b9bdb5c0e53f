' Looks up Semaforo rows for a method, optionally narrowed by the ejeX and ejeY coordinates, and
' returns them in an untyped DataSet.
Imports Com.Alvozo.AccesoDatos
Imports System.Data.SqlClient
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
    Public Class DaoSemaforo
        Implements IDaoSemaforo

        Public Function ConsultarSemaforo(ByVal idMetodo As Integer, Optional ByVal ejeX As Integer = 0, Optional ByVal ejeY As Integer = 0) As System.Data.DataSet Implements IDaoSemaforo.ConsultarSemaforo
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' IsNull(@p, column) turns a null parameter into a comparison of the column with
            ' itself, which removes that filter. An ejeX or ejeY of 0 is sent as DBNull, so 0
            ' means any value and a real coordinate of 0 cannot be requested. For example, (5, 0,
            ' 3) returns the rows of method 5 with ejeY 3 at any ejeX. Rows whose column is NULL
            ' never match.
            Dim sql As String = "SELECT * FROM Semaforo WHERE idMetodo = IsNull(@idMetodo, idMetodo) AND ejeX = IsNull(@ejeX, ejeX) AND ejeY = IsNull(@ejeY, ejeY)"
            Dim ds As New DataSet
            Dim parameters(2) As CmdParameter
            parameters(0) = New CmdParameter("@idMetodo", idMetodo)
            parameters(1) = New CmdParameter("@ejeX", IIf(ejeX = 0, DBNull.Value, ejeX))
            parameters(2) = New CmdParameter("@ejeY", IIf(ejeY = 0, DBNull.Value, ejeY))
            db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            Return ds
        End Function
    End Class
End Namespace
