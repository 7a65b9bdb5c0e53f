' Provides lookups, a guarded delete and a guarded save for the operative lines of a company. Each
' method fetches its IDaoLineaOperativa from LocalizadorAccesoDatos on every call instead of
' keeping it. A broken business rule is thrown as an ExceptionLogicaNegocio that carries one
' ErrorLogicaNegocio, whose text is formatted from a resource template. Writes run in a
' transaction on an IDataBase from the same locator: it commits on success, rolls back and
' rethrows on any exception, and closes in every case. Callers reach the class only through
' getInstance.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos


Namespace GestorRERO
    Public Class GestorLineaOperativa
        ''' <summary>
        ''' Holds the single shared instance, created lazily by getInstance; the private constructor
        ''' stops other code from building more.
        ''' </summary>
        Private Shared instance As GestorLineaOperativa = Nothing
        Private Sub New()

        End Sub

        ''' <summary>
        ''' Creates the instance on the first call; every later call returns that same object.
        ''' </summary>
        Shared Function getInstance() As GestorLineaOperativa

            If IsNothing(instance) Then
                instance = New GestorLineaOperativa
            End If

            Return instance

        End Function

        Function ConsultarLineasOperativasPorIdEmpresa(ByVal idEmpresa As Integer) As DsLineaOperativa
            Dim daoLineaOperativa As IDaoLineaOperativa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoLineaOperativa)
            Return daoLineaOperativa.ConsultarLineasOperativasPorIdEmpresa(idEmpresa)
        End Function

        ''' <summary>
        ''' Refuses to delete a line that operative events still count. Otherwise it records the
        ''' user and deletes inside one transaction, so both writes commit or roll back together.
        ''' </summary>
        Sub EliminarLineaOperativa(ByVal id As Integer, ByVal idUsuario As Integer)

            Dim ExceptionLogicaNegocio As ExceptionLogicaNegocio
            Dim ErrorLogicaNegocio As ErrorLogicaNegocio
            Dim daoLineaOperativa As IDaoLineaOperativa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoLineaOperativa)
            ' Any count above zero blocks the delete; a count of 0 lets the method go on to the
            ' transaction.
            Dim NoReg As Integer = daoLineaOperativa.ContarLineasOperativasEnEventoOperativo(id)
            If NoReg > 0 Then
                ExceptionLogicaNegocio = New ExceptionLogicaNegocio
                ErrorLogicaNegocio = New ErrorLogicaNegocio
                ' The line id is the format argument of the resource template, so the message
                ' names the blocked line.
                ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.LineaExistenteEnEventoLinea, id)
                ExceptionLogicaNegocio.agregarError(ErrorLogicaNegocio)
                Throw ExceptionLogicaNegocio
            End If
            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                DB.BeginTran()
                ' The user update runs first, while the row still exists, and both calls share DB,
                ' so the rollback below undoes either one.
                daoLineaOperativa.ActualizarUsuario(id, idUsuario, DB)
                daoLineaOperativa.EliminarLineaOperativaPorIdentificador(id, DB)
                DB.CommitTran()
            Catch ex As Exception
                DB.RollbackTran()
                Throw ex
            Finally
                ' Runs after the commit or the rollback, whether or not an exception escapes.
                DB.Close()
            End Try

        End Sub
        Function BuscarLineaOperativaPorDescripcion(ByVal idEmpresa As Integer, ByVal nombreLinea As String) As DsLineaOperativa
            Dim daoLineaOperativa As IDaoLineaOperativa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoLineaOperativa)
            Return daoLineaOperativa.ConsultarLineaOperativaPorNombreAndIdEmpresa(idEmpresa, nombreLinea)
        End Function
        Function BuscarLineaOperativaPorIdentificador(ByVal idLineaOperativa As Integer, ByVal idEmpresa As Integer) As DsLineaOperativa
            Dim daoLineaOperativa As IDaoLineaOperativa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoLineaOperativa)
            Return daoLineaOperativa.ConsultarLineaOperativaPorIdLineaAndIdEmpresa(idLineaOperativa, idEmpresa)
        End Function

        Function ConsultarLineaOperativaPorIdLinea(ByVal IdLineaOperativa As Integer) As DsLineaOperativa
            Dim daoLineaOperativa As IDaoLineaOperativa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoLineaOperativa)
            Return daoLineaOperativa.ConsultarLineaOperativaPorIdLinea(IdLineaOperativa)
        End Function
        ''' <summary>
        ''' Rejects a save whose name or code already belongs to a different line of the same
        ''' company, then writes in a transaction. Only row 0 of TblLineaOperativa is read, so the
        ''' dataset must hold at least one row.
        ''' </summary>
        Sub GuardarLineaOperativa(ByVal lineaOperativa As DsLineaOperativa)
            Dim daoLineaOperativa As IDaoLineaOperativa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoLineaOperativa)
            Dim dsLinea As DsLineaOperativa = daoLineaOperativa.ConsultaLineaPorNombreAndIdEmpresa(lineaOperativa.TblLineaOperativa(0).idEmpresa, lineaOperativa.TblLineaOperativa(0).nombreLinea)
            If dsLinea.TblLineaOperativa.Count > 0 Then
                ' A match with the same id is the record being edited, and it passes. For example,
                ' saving id 5 named X passes when X is stored under id 5 and throws when X is
                ' stored under id 7.
                If dsLinea.TblLineaOperativa(0).idLineaOperativa <> lineaOperativa.TblLineaOperativa(0).idLineaOperativa Then
                    Dim ExceptionLogicaNegocio As New ExceptionLogicaNegocio
                    Dim ErrorLogicaNegocio As New ErrorLogicaNegocio
                    ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.LineaExistePorNombreYEmpresa, lineaOperativa.TblLineaOperativa(0).nombreLinea)
                    ExceptionLogicaNegocio.agregarError(ErrorLogicaNegocio)
                    Throw ExceptionLogicaNegocio
                End If
            End If
            ' The code check runs only when a code is given; in VB a Nothing code also equals ""
            ' here, so it skips the check too.
            If lineaOperativa.TblLineaOperativa(0).codigo <> "" Then
                ' This lookup receives the whole dataset rather than separate values, and its
                ' result is compared by id in the same way as the name check.
                dsLinea = daoLineaOperativa.ObtenerLineaOperativaPorCodigoYEmpresa(lineaOperativa)
                If dsLinea.TblLineaOperativa.Count > 0 Then
                    If dsLinea.TblLineaOperativa(0).idLineaOperativa <> lineaOperativa.TblLineaOperativa(0).idLineaOperativa Then
                        Dim ExceptionLogicaNegocio As New ExceptionLogicaNegocio
                        Dim ErrorLogicaNegocio As New ErrorLogicaNegocio
                        ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.LineaExistePorCodigoYEmpresa, lineaOperativa.TblLineaOperativa(0).codigo)
                        ExceptionLogicaNegocio.agregarError(ErrorLogicaNegocio)
                        Throw ExceptionLogicaNegocio
                    End If
                End If
            End If
            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                DB.BeginTran()
                daoLineaOperativa.GuardarLineaOperativa(lineaOperativa, DB)
                DB.CommitTran()
            Catch ex As Exception
                DB.RollbackTran()
                Throw ex
            Finally
                DB.Close()
            End Try

        End Sub

    End Class
End Namespace
