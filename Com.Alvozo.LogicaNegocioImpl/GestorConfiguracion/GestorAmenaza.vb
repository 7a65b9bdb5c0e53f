' Business rules for threat records (DsAmenaza), placed between callers and the DAO that is
' resolved through LocalizadorAccesoDatos on each call. A save is refused when the description or
' the code already belongs to a different idAmenaza in the same company. A delete is refused while
' any of three dependent counts still references the threat. Only after those checks pass does the
' write run inside a transaction on a freshly obtained IDataBase, and query methods pass their
' arguments straight to the DAO.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports System.Resources

Namespace GestorConfiguracion
    Public Class GestorAmenaza

        ''' <summary>
        ''' The one shared instance, created lazily by getInstance; the private constructor keeps
        ''' other code from creating more.
        ''' </summary>
        Private Shared instance As GestorAmenaza = Nothing

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Builds the instance on the first call and returns that same object on every later call.
        ''' </summary>
        Public Shared Function getInstance() As GestorAmenaza
            If IsNothing(instance) Then
                instance = New GestorAmenaza
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Expects amenaza to hold at least one row; only row 0 is validated, and its idEmpresa,
        ''' descripcionAmenaza, codigo and idAmenaza drive both duplicate checks. The checks run in
        ''' order, description first and then code, and the first clash throws, so at most one error
        ''' is reported.
        ''' </summary>
        Public Sub GuardarAmenaza(ByVal amenaza As DsAmenaza)
            Dim daoAmenaza As IDaoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenaza)
            Dim dsAmenazaTmp As DsAmenaza = daoAmenaza.ConsultarAmenazaPoridEmpresaAnddescripcionAmenaza(amenaza.TblAmenaza(0).idEmpresa, amenaza.TblAmenaza(0).descripcionAmenaza)
            If dsAmenazaTmp.TblAmenaza.Count > 0 Then
                ' A match with the same idAmenaza is the record being saved, so an update that
                ' keeps its own description passes; for example, an existing row 7 with the same
                ' description blocks saving a row whose idAmenaza is 5.
                If dsAmenazaTmp.TblAmenaza(0).idAmenaza <> amenaza.TblAmenaza(0).idAmenaza Then
                    Dim exceptionNegocio As New ExceptionLogicaNegocio
                    Dim errorNegocio As New ErrorLogicaNegocio
                    errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.AmenazaExistePorConsultarAmenazaPoridEmpresaAnddescripcionAmenaza, amenaza.TblAmenaza(0).descripcionAmenaza)
                    exceptionNegocio.agregarError(errorNegocio)
                    Throw exceptionNegocio
                End If
            End If

            ' Applies the same rule to codigo and reuses the temporary dataset; it runs only when
            ' the description check has passed.
            dsAmenazaTmp = daoAmenaza.ConsultarAmenazaPoridEmpresaAndcodigo(amenaza.TblAmenaza(0).idEmpresa, amenaza.TblAmenaza(0).codigo)
            If dsAmenazaTmp.TblAmenaza.Count > 0 Then
                If dsAmenazaTmp.TblAmenaza(0).idAmenaza <> amenaza.TblAmenaza(0).idAmenaza Then
                    Dim exceptionNegocio As New ExceptionLogicaNegocio
                    Dim errorNegocio As New ErrorLogicaNegocio
                    errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.AmenazaExistePorConsultarAmenazaPoridEmpresaAndCodigo, amenaza.TblAmenaza(0).codigo)
                    exceptionNegocio.agregarError(errorNegocio)
                    Throw exceptionNegocio
                End If
            End If

            ' The duplicate queries above run outside this transaction; only the save itself is
            ' wrapped, and Close in Finally runs whether the save commits or rolls back.
            Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                database.BeginTran()
                Dim id As Long = daoAmenaza.GuardarAmenaza(amenaza, database)
                database.CommitTran()
            Catch ex As Exception
                ' Any failure in the save undoes the transaction, and the exception is rethrown so
                ' the caller still sees the failure.
                database.RollbackTran()
                Throw ex
            Finally
                database.Close()
            End Try

        End Sub

        Public Function ConsultarAmenazaPoridAmenaza(ByVal idAmenaza As Integer) As DsAmenaza
            Dim daoAmenaza As IDaoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenaza)
            Return daoAmenaza.ConsultarAmenazaPoridAmenaza(idAmenaza)
        End Function

        Public Function ConsultarAmenazaPoridEmpresa(ByVal idEmpresa As Integer) As DsAmenaza
            Dim daoAmenaza As IDaoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenaza)
            Return daoAmenaza.ConsultarAmenazaPoridEmpresa(idEmpresa)
        End Function

        Public Function ConsultarAmenazaPoridEmpresaAnddescripcionAmenaza(ByVal idEmpresa As Integer, ByVal descripcionAmenaza As String) As DsAmenaza
            Dim daoAmenaza As IDaoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenaza)
            Return daoAmenaza.ConsultarAmenazaPoridEmpresaAnddescripcionAmenaza(idEmpresa, descripcionAmenaza)
        End Function

        ''' <summary>
        ''' Deletion is refused while any of three DAO counters returns a nonzero value for this id.
        ''' The counters are checked in a fixed order, and the first nonzero one throws its own
        ''' message formatted with id, so the later counters are not queried.
        ''' </summary>
        Public Sub EliminarAmenaza(ByVal id As Integer, ByVal idUsuario As Integer)
            Dim daoAmenaza As IDaoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenaza)

            Dim cantidad As Integer = daoAmenaza.ContarAmenazaEnRiesgoAmenaza(id)
            If cantidad > 0 Then
                Dim exceptionNegocio As New ExceptionLogicaNegocio
                Dim errorNegocio As New ErrorLogicaNegocio
                errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.AmenazaExistenteEnRiesgoAmenaza, id)
                exceptionNegocio.agregarError(errorNegocio)
                Throw exceptionNegocio
            End If

            cantidad = daoAmenaza.ContarAmenazaEnEstudioAmenaza(id)
            If cantidad > 0 Then
                Dim exceptionNegocio As New ExceptionLogicaNegocio
                Dim errorNegocio As New ErrorLogicaNegocio
                errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.AmenazaExistenteEnEstudioAmenaza, id)
                exceptionNegocio.agregarError(errorNegocio)
                Throw exceptionNegocio
            End If

            cantidad = daoAmenaza.ContarAmenazaEnAmenazaControl(id)
            If cantidad > 0 Then
                Dim exceptionNegocio As New ExceptionLogicaNegocio
                Dim errorNegocio As New ErrorLogicaNegocio
                errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.AmenazaExistenteEnAmenazaControlEstudio, id)
                exceptionNegocio.agregarError(errorNegocio)
                Throw exceptionNegocio
            End If

            ' idUsuario is handed to the DAO before the transaction opens and without the database
            ' object, so this call runs ahead of the delete.
            daoAmenaza.ActualizarUsuarioParaEliminacionDeAmenaza(id, idUsuario)
            Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                database.BeginTran()
                daoAmenaza.EliminarAmenaza(id, database)
                database.CommitTran()
            Catch ex As Exception
                database.RollbackTran()
                Throw ex
            Finally
                database.Close()
            End Try
        End Sub

        Public Function BuscarAmenazaPorIdentificador(ByVal idAmenaza As Integer, ByVal idEmpresa As Integer) As DsAmenaza
            Dim daoAmenaza As IDaoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenaza)
            Return daoAmenaza.ConsultarAmenazaPoridAmenazaAndPoridEmpresa(idAmenaza, idEmpresa)
        End Function


        ''' <summary>
        ''' Uses a different DAO search method from
        ''' ConsultarAmenazaPoridEmpresaAnddescripcionAmenaza, which is the method the duplicate
        ''' check in GuardarAmenaza relies on.
        ''' </summary>
        Public Function BuscarAmenazaPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsAmenaza
            Dim daoAmenaza As IDaoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenaza)
            Return daoAmenaza.BuscarAmenazaPoridEmpresaAnddescripcionAmenaza(idEmpresa, descripcion)
        End Function
    End Class
End Namespace
