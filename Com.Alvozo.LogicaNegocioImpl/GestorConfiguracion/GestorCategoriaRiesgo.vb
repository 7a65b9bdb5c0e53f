' Business rules for the risk categories of an empresa. GuardarCategoriaRiesgo rejects a category
' whose descripcion repeats for the same idModRiesgo and empresa, or whose codigo repeats within
' the empresa. It then saves the category in a transaction and returns the id the DAO produced.
' EliminarCategoriaRiesgo refuses deletion while the category is counted in estudio categoria or
' riesgo amenaza records, records the user, then deletes in a transaction. The other methods,
' including the saldo provision update, call the IDaoCategoriaRiesgo obtained from
' LocalizadorAccesoDatos directly, with no checks or transaction of their own.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Namespace GestorConfiguracion
    Public Class GestorCategoriaRiesgo
        ''' <summary>
        ''' Created lazily on the first getInstance call, then returned on every later call.
        ''' </summary>
        Private Shared instance As GestorCategoriaRiesgo = Nothing

        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorCategoriaRiesgo
            If IsNothing(instance) Then
                instance = New GestorCategoriaRiesgo()
            End If
            Return instance

        End Function

        ''' <summary>
        ''' Only row 0 of categoriaRiesgo.TblCategoriaRiesgo is read, so that row must exist. Each
        ''' duplicate query below is judged only by its first row. A match whose idCategoriaRiesgo
        ''' equals the one being saved is the same category being updated, and the save continues.
        ''' Any other id raises an ExceptionLogicaNegocio carrying a single ErrorLogicaNegocio whose
        ''' text includes the repeated value.
        ''' </summary>
        Public Function GuardarCategoriaRiesgo(ByVal categoriaRiesgo As DsCategoriaRiesgo) As Integer
            '  Obtener servicio de Acceso a Datos
            Dim daoCategoria As IDaoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgo)
            Dim dsCategoria As DsCategoriaRiesgo = daoCategoria.ConsultarCategoriaRiesgoPoridModRiesgoAnddescripcionCategoriaAndidEmpresa(categoriaRiesgo.TblCategoriaRiesgo(0).idModRiesgo, _
                                                                                                                       categoriaRiesgo.TblCategoriaRiesgo(0).descripcionCategoria, categoriaRiesgo.TblCategoriaRiesgo(0).idEmpresa)

            If (dsCategoria.TblCategoriaRiesgo.Count > 0) Then
                ' For example, saving idCategoriaRiesgo 3 with a descripcion already held by
                ' category 8 under the same idModRiesgo and empresa throws. If the match is
                ' category 3 itself, the save continues.
                If (dsCategoria.TblCategoriaRiesgo(0).idCategoriaRiesgo <> categoriaRiesgo.TblCategoriaRiesgo(0).idCategoriaRiesgo) Then
                    Dim exceptionLogica As New ExceptionLogicaNegocio()
                    Dim errorLogica As New ErrorLogicaNegocio()
                    errorLogica.Descripcion = String.Format(My.Resources.DescripcionErrores.CategoriaRiesgoExistePorConsultarCategoriaRiesgoPoridModRiesgoAnddescripcionCategoriaAndidEmpresa, _
                                                            categoriaRiesgo.TblCategoriaRiesgo(0).descripcionCategoria)
                    exceptionLogica.agregarError(errorLogica)
                    Throw exceptionLogica
                End If
            End If

            ' Codigo uniqueness is checked per empresa only, independent of idModRiesgo.
            dsCategoria = daoCategoria.ConsultarCategoriaPoridEmpresaAndCodigo(categoriaRiesgo.TblCategoriaRiesgo(0).idEmpresa, categoriaRiesgo.TblCategoriaRiesgo(0).codigo)

            If (dsCategoria.TblCategoriaRiesgo.Count > 0) Then
                If (dsCategoria.TblCategoriaRiesgo(0).idCategoriaRiesgo <> categoriaRiesgo.TblCategoriaRiesgo(0).idCategoriaRiesgo) Then
                    Dim exceptionLogica As New ExceptionLogicaNegocio()
                    Dim errorLogica As New ErrorLogicaNegocio()
                    errorLogica.Descripcion = String.Format(My.Resources.DescripcionErrores.CategoriaRiesgoExistePorConsultarCategoriaRiesgoPorCodigoAndidEmpresa, _
                                                            categoriaRiesgo.TblCategoriaRiesgo(0).codigo)
                    exceptionLogica.agregarError(errorLogica)
                    Throw exceptionLogica
                End If
            End If
            ' Obtener una Instancia de DataBase
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Declared outside the Try so that the value assigned inside it can still be returned
            ' after Finally closes the connection.
            Dim id As Integer
            Try
                dataBase.BeginTran()
                id = daoCategoria.GuardarCategoriaRiesgo(categoriaRiesgo, dataBase)
                dataBase.CommitTran()
            Catch e As Exception
                ' Rolls back whatever the DAO wrote before failing and hands the exception to the
                ' caller, so the Return below is reached only after a commit.
                dataBase.RollbackTran()
                Throw e

            Finally
                dataBase.Close()
            End Try

            Return id
        End Function

        Public Function ConsultarCategoriaRiesgoPoridCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer) As DsCategoriaRiesgo
            ' Obtener el servicio de Acceso a Datos
            Dim daoCategoria As IDaoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgo)
            Return daoCategoria.ConsultarCategoriaRiesgoPoridCategoriaRiesgo(idCategoriaRiesgo)
        End Function

        ''' <summary>
        ''' Despite the name, the lookup is also filtered by idEmpresa.
        ''' </summary>
        Public Function ConsultarCategoriaRiesgoPoridModRiesgo(ByVal idModRiesgo As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
            'obtener servicio de acceso a datos
            Dim daoCategoriaRiesgo As IDaoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgo)
            Return daoCategoriaRiesgo.ConsultarCategoriaRiesgoPoridModRiesgoAndPoridEmpresa(idModRiesgo, idEmpresa)
        End Function

        Public Function ConsultarCategoriaRiesgoPoridModRiesgoAnddescripcionCategoriaAndidEmpresa(ByVal idModRiesgo As Integer, ByVal descripcionCategoria As String, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
            ' Obtener el servicio de Acceso a Datos
            Dim daoCategoria As IDaoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgo)
            Return daoCategoria.ConsultarCategoriaRiesgoPoridModRiesgoAnddescripcionCategoriaAndidEmpresa(idModRiesgo, descripcionCategoria, idEmpresa)
        End Function

        Public Function ConsultarCategoriaRiesgoPoridEmpresa(ByVal idEmpresa As Integer) As DsCategoriaRiesgo
            ' Obtener el servicio de Acceso a Datos
            Dim daoCategoria As IDaoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgo)
            Return daoCategoria.ConsultarCategoriaRiesgoPoridEmpresa(idEmpresa)
        End Function

        ''' <summary>
        ''' Both reference counts are checked before any change. The first nonzero count decides
        ''' which message is thrown and stops the method, so neither the user update nor the delete
        ''' runs in that case.
        ''' </summary>
        Public Sub EliminarCategoriaRiesgo(ByVal id As Integer, ByVal idUsuario As Integer)
            ' Obtener servicio de Acceso a Datos
            Dim daoCategoria As IDaoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgo)
            Dim cantidad As Integer = daoCategoria.ContarCategoriaRiesgoEnEstudioCategoria(id)
            If cantidad > 0 Then
                Dim exceptionLogica As New ExceptionLogicaNegocio()
                Dim errorLogica As New ErrorLogicaNegocio()
                errorLogica.Descripcion = String.Format(My.Resources.DescripcionErrores.CategoriaRiesgoExistenteEnEstudioCategoria, id)
                exceptionLogica.agregarError(errorLogica)
                Throw exceptionLogica
            End If
            cantidad = daoCategoria.ContarCategoriaRiesgoEnRiesgoAmenaza(id)
            If cantidad > 0 Then
                Dim exceptionLogica As New ExceptionLogicaNegocio()
                Dim errorLogica As New ErrorLogicaNegocio()
                errorLogica.Descripcion = String.Format(My.Resources.DescripcionErrores.CategoriaRiesgoExistenteEnRiesgoAmenaza, id)
                exceptionLogica.agregarError(errorLogica)
                Throw exceptionLogica
            End If

            ' Runs before BeginTran below and receives no dataBase instance.
            daoCategoria.ActualizarUsuarioParaEliminacionDeCategoria(id, idUsuario)

            ' Obtener una Instancia de DataBase
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                dataBase.BeginTran()
                daoCategoria.EliminarCategoriaRiesgo(id, dataBase)
                dataBase.CommitTran()

            Catch e As Exception
                dataBase.RollbackTran()
                Throw e

            Finally
                ' Closes the connection whether the delete committed or the rollback rethrew.
                dataBase.Close()

            End Try
        End Sub

        Public Function BuscarCategoriaPorIdentificador(ByVal idCategoria As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
            ' Obtener el servicio de Acceso a Datos
            Dim dao As IDaoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgo)
            Return dao.ConsultarCategoriaRiesgoPoridCategoriaRiesgoAndPoridEmpresa(idCategoria, idEmpresa)
        End Function

        ''' <summary>
        ''' The argument order here is idEmpresa first and descripcion second, matching the DAO
        ''' call.
        ''' </summary>
        Public Function BuscarCategoriaPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsCategoriaRiesgo
            ' Obtener el servicio de Acceso a Datos
            Dim dao As IDaoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgo)
            Return dao.ConsultarCategoriaPoridEmpresaAnddescripcionCategoria(idEmpresa, descripcion)
        End Function

        ''' <summary>
        ''' Returns a DsModRiesgo rather than a category dataset, though it is still served by the
        ''' category DAO.
        ''' </summary>
        Public Function ConsultarModRiesgos(ByVal idEmpresa As Integer) As DsModRiesgo
            ' Obtener el servicio de Acceso a Datos
            Dim dao As IDaoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgo)
            Return dao.ConsultarModRiesgos(idEmpresa)
        End Function

        ''' <summary>
        ''' Writes saldoProvision straight through the DAO, with no existence check and no dataBase
        ''' instance or transaction managed here.
        ''' </summary>
        Public Sub ActualizarSaldoProvisionDeCategoria(ByVal idCategoriaRiesgo As Integer, ByVal saldoProvision As Decimal)
            ' Obtener el servicio de Acceso a Datos
            Dim daoCategoria As IDaoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgo)
            daoCategoria.ActualizarSaldoProvisionDeCategoria(idCategoriaRiesgo, saldoProvision)
        End Sub
    End Class
End Namespace
