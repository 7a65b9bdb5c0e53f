' Reads the pages, page permissions and user rows used for access control, and records the last
' login time. A single instance is created on first request and reused. Each method fetches an
' IDataBase from LocalizadorAccesoDatos, runs a fixed SQL text with values bound as named
' parameters, and returns results as a new DataSet. Only the login update opens a transaction.
Imports Com.Alvozo.AccesoDatos

Namespace Seguridad.Dao

    Public Class SiteMapDao
        Private Sub New()

        End Sub

#Region "INSTANCIA"
        Private Shared _instance As SiteMapDao

        ''' <summary>
        ''' Creates the instance on the first call; later calls return the same object.
        ''' </summary>
        Public Shared Function ObtenerInstancia() As SiteMapDao
            If IsNothing(_instance) Then
                _instance = New SiteMapDao()
            End If
            Return _instance
        End Function

#End Region

#Region "PAGINA"
        Public Function ObtenerPaginas() As DataSet
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            Dim sql As String
            Dim ret As DataSet

            sql = _
           "SELECT *" & _
           " FROM Pagina"

            ret = New DataSet()

            db.ExecuteQuery(ret, sql, CommandType.Text)

            Return ret
        End Function

#End Region

#Region "PAGINA PERFIL"
        ''' <summary>
        ''' Joins the user to their profile's PaginaPerfil rows and returns only the page ids; an
        ''' unknown user gives an empty result table.
        ''' </summary>
        Public Function ObtenerPaginasUsuario(ByVal idUsuario As Integer) As DataSet
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            Dim sql As String
            Dim params As CmdParameter()
            Dim ret As DataSet

            sql = _
           "SELECT pp.idPagina" & _
           " FROM PaginaPerfil pp, Usuario u" & _
           " WHERE u.idUsuario = @idUsuario " & _
           " AND pp.idPerfil = u.idPerfil"

            ReDim params(0)
            params(0) = New CmdParameter("@idUsuario", idUsuario)

            ret = New DataSet()

            db.ExecuteQuery(ret, sql, CommandType.Text, params)

            Return ret
        End Function

#End Region

#Region "USUARIO"

        ''' <summary>
        ''' Returns every column of the user rows whose login matches; an empty table means no such
        ''' login exists.
        ''' </summary>
        Public Function ObtenerDatosUsuario(ByVal login As String) As DataSet
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            Dim sql As String
            Dim params As CmdParameter()
            Dim ret As DataSet

            sql = _
           "SELECT *" & _
           " FROM Usuario u" & _
           " WHERE u.login = @login "

            ReDim params(0)
            params(0) = New CmdParameter("@login", login)

            ret = New DataSet()

            db.ExecuteQuery(ret, sql, CommandType.Text, params)

            Return ret
        End Function

        ''' <summary>
        ''' Stores the database server's current time (GETDATE), not the caller's clock. On any
        ''' error the transaction is rolled back and the exception rethrown; the connection is
        ''' closed in every case.
        ''' </summary>
        Public Sub ActualizarFechaUltimoLogin(ByVal idUsuario As Integer)
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            Try
                db.BeginTran()

                Dim sql As String
                Dim params As CmdParameter()

                sql = _
                "UPDATE Usuario SET fechaUltimoLogin = GETDATE() " & _
                " WHERE idUsuario = @idUsuario"

                ReDim params(0)
                params(0) = New CmdParameter("@idUsuario", idUsuario)

                db.ExecuteCommand(sql, CommandType.Text, params)

                db.CommitTran()

            Catch ex As Exception
                db.RollbackTran()

                Throw ex
            Finally
                db.Close()
            End Try
        End Sub


#End Region
    End Class

End Namespace
