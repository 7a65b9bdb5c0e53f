' Provides lookups, a guarded delete and a guarded save for risk subcategories, which are scoped
' by risk category rather than by company. Each method fetches an IDaoSubcategoriaRiesgo from
' LocalizadorAccesoDatos on every call. A broken rule is thrown as an ExceptionLogicaNegocio with
' one ErrorLogicaNegocio formatted from a resource template. Writes run in a transaction on an
' IDataBase from the same locator: it commits on success, rolls back and rethrows on any
' exception, and closes in all cases.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Namespace GestorRERO
    Public Class GestorSubcategoriaRiesgo
        ''' <summary>
        ''' Holds the lazily created shared instance; the private constructor forces callers through
        ''' getInstance.
        ''' </summary>
        Private Shared instance As GestorSubcategoriaRiesgo = Nothing
        Private Sub New()

        End Sub

        ''' <summary>
        ''' Creates the instance on the first call and returns that same object afterwards.
        ''' </summary>
        Shared Function getInstance() As GestorSubcategoriaRiesgo

            If IsNothing(instance) Then
                instance = New GestorSubcategoriaRiesgo
            End If

            Return instance

        End Function


        Function ConsultarSubcategoriasPorIdCategoria(ByVal idCategoria As Integer) As DsSubcategoria
            Dim daoSubcategoria As IDaoSubcategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoSubcategoriaRiesgo)
            Return daoSubcategoria.ConsultarSubcategoriasPorIdCategoria(idCategoria)
        End Function

        ''' <summary>
        ''' Refuses to delete a subcategory that events still count; otherwise it updates the user
        ''' id and deletes in one transaction.
        ''' </summary>
        Sub EliminarSubcategoriaPoridSubcategoria(ByVal id As Integer, ByVal idUsuario As Integer)

            Dim ExceptionLogicaNegocio As ExceptionLogicaNegocio
            Dim ErrorLogicaNegocio As ErrorLogicaNegocio
            Dim daoSubcategoria As IDaoSubcategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoSubcategoriaRiesgo)
            ' Any count above zero throws before the connection is requested, so nothing is
            ' changed.
            Dim NoReg As Integer = daoSubcategoria.ContarSubcategoriaEnEventoSubcategoria(id)
            If NoReg > 0 Then
                ExceptionLogicaNegocio = New ExceptionLogicaNegocio
                ErrorLogicaNegocio = New ErrorLogicaNegocio
                ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.SubcategoriaExistenteEnEventoSubcategoria, id)
                ExceptionLogicaNegocio.agregarError(ErrorLogicaNegocio)
                Throw ExceptionLogicaNegocio
            End If
            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                DB.BeginTran()
                ' Runs before the delete so that the row still exists to update; sharing DB lets
                ' one rollback undo both writes.
                daoSubcategoria.ActualizarIdUsuarioPorIdSubcategoria(id, idUsuario, DB)
                daoSubcategoria.EliminarSubcategoriaPoridSubcategoria(id, DB)
                DB.CommitTran()
            Catch ex As Exception
                DB.RollbackTran()
                Throw ex
            Finally
                ' Closes the connection after commit or rollback, whichever ran.
                DB.Close()
            End Try

        End Sub
        ''' <summary>
        ''' Matches only when the subcategory belongs to the given category, so an id under another
        ''' category finds nothing.
        ''' </summary>
        Function BuscarSubcategoriaPorIdentificador(ByVal idSubcategoria As Integer, ByVal idCategoria As Integer) As DsSubcategoria
            Dim daoSubcategoria As IDaoSubcategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoSubcategoriaRiesgo)
            Return daoSubcategoria.ConsultarSubcategoriaPorIdSubcategoriaAndIdCategoria(idSubcategoria, idCategoria)
        End Function

        Function ConsultarSubcategoriaPorIdSubcategoria(ByVal idSubcategoria As Integer) As DsSubcategoria
            Dim daoSubcategoria As IDaoSubcategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoSubcategoriaRiesgo)
            Return daoSubcategoria.ConsultarSubcategoriaPorIdSubcategoria(idSubcategoria)
        End Function

        Function BuscarSubcategoriaPorNombre(ByVal descripcionSubcategoria As String, ByVal idCategoria As Integer) As DsSubcategoria
            Dim daoSubcategoria As IDaoSubcategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoSubcategoriaRiesgo)
            Return daoSubcategoria.ConsultarSubcategoriaPorDescripcionSubcategoriaAndIdCategoriaRiesgo(descripcionSubcategoria, idCategoria)
        End Function

        ''' <summary>
        ''' Rejects a description already used by a different subcategory of the same category, then
        ''' saves in a transaction. There is no code check, and only row 0 of TblSubcategoriaRiesgo
        ''' is read, so that row must exist.
        ''' </summary>
        Sub GuardarSubcategoriaRiesgo(ByVal subcategoria As DsSubcategoria)
            Dim daoSubcategoria As IDaoSubcategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoSubcategoriaRiesgo)
            Dim dsSubcateg As DsSubcategoria = daoSubcategoria.ConsultarSubcategoriaPorDescripcionSubcategoriaAndIdCategoria(subcategoria.TblSubcategoriaRiesgo(0).idCategoriaRiesgo, subcategoria.TblSubcategoriaRiesgo(0).descripcionSubcategoria)
            If dsSubcateg.TblSubcategoriaRiesgo.Count > 0 Then
                ' A match under the same id is the subcategory being edited and passes. For
                ' example, editing id 2 described as X passes when X is stored under id 2 and
                ' throws when X is stored under id 6.
                If dsSubcateg.TblSubcategoriaRiesgo(0).idSubcategoriaRiesgo <> subcategoria.TblSubcategoriaRiesgo(0).idSubcategoriaRiesgo Then
                    Dim ExceptionLogicaNegocio As New ExceptionLogicaNegocio
                    Dim ErrorLogicaNegocio As New ErrorLogicaNegocio
                    ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.SubcategoriaExistePorDescripcionYCategoria, subcategoria.TblSubcategoriaRiesgo(0).descripcionSubcategoria)
                    ExceptionLogicaNegocio.agregarError(ErrorLogicaNegocio)
                    Throw ExceptionLogicaNegocio
                End If
            End If

            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim idSubcateg As Integer = 0
            Try
                DB.BeginTran()
                idSubcateg = daoSubcategoria.GuardarSubcategoria(subcategoria, DB)
                DB.CommitTran()
            Catch ex As Exception
                DB.RollbackTran()
                Throw ex
            Finally
                ' Closes the connection whether the save committed or rolled back.
                DB.Close()
            End Try

        End Sub

    End Class
End Namespace
