' Provides lookups, a guarded delete and a guarded save for the macroprocesses of a company. Each
' method fetches its IDaoMacroproceso from LocalizadorAccesoDatos on every call. A broken business
' rule is thrown as an ExceptionLogicaNegocio that holds one ErrorLogicaNegocio formatted from a
' resource template. The delete and the save open a transaction on an IDataBase from the same
' locator, commit on success, roll back and rethrow on any exception, and always close the
' connection. The save hands back the id that the data-access layer returns.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

Namespace GestorRERO
    Public Class GestorMacroproceso
        ''' <summary>
        ''' Holds the lazily created shared instance; the private constructor keeps getInstance as
        ''' the only way to obtain one.
        ''' </summary>
        Private Shared instance As GestorMacroproceso = Nothing
        Private Sub New()

        End Sub

        ''' <summary>
        ''' Creates the instance on the first call; later calls return the same object.
        ''' </summary>
        Shared Function getInstance() As GestorMacroproceso

            If IsNothing(instance) Then
                instance = New GestorMacroproceso
            End If

            Return instance

        End Function

        Function ConsultarMacroprocesosPorIdEmpresa(ByVal idEmpresa As Integer) As DsMacroproceso
            Dim daoMacroproceso As IDaoMacroproceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMacroproceso)
            Return daoMacroproceso.ConsultarMacroprocesosPorIdEmpresa(idEmpresa)
        End Function

        ''' <summary>
        ''' Blocks deleting a macroprocess that operative events still count; otherwise it updates
        ''' the user and deletes in a single transaction.
        ''' </summary>
        Sub EliminarMacroproceso(ByVal idMacroproceso As Integer, ByVal idUsuario As Integer)

            Dim ExceptionLogicaNegocio As ExceptionLogicaNegocio
            Dim ErrorLogicaNegocio As ErrorLogicaNegocio
            Dim daoMacroproceso As IDaoMacroproceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMacroproceso)
            ' Any count above zero makes the method throw before a connection is requested, so
            ' nothing is written.
            Dim NoReg As Integer = daoMacroproceso.ContarMacroprocesosEnEventoOperativo(idMacroproceso)
            If NoReg > 0 Then
                ExceptionLogicaNegocio = New ExceptionLogicaNegocio
                ErrorLogicaNegocio = New ErrorLogicaNegocio
                ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.MacroprocesoExistenteEnEventoMacroproceso, idMacroproceso)
                ExceptionLogicaNegocio.agregarError(ErrorLogicaNegocio)
                Throw ExceptionLogicaNegocio
            End If
            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                DB.BeginTran()
                ' Runs before the delete, while the row still exists; both calls use DB, so the
                ' commit or rollback covers them together.
                daoMacroproceso.ActualizarUsuario(idMacroproceso, idUsuario, DB)
                daoMacroproceso.EliminarMacroprocesoPorIdentificador(idMacroproceso, DB)
                DB.CommitTran()
            Catch ex As Exception
                DB.RollbackTran()
                Throw ex
            Finally
                ' Closes the connection after either outcome of the transaction.
                DB.Close()
            End Try

        End Sub
        Function BuscarMacroprocesoPorIdentificador(ByVal idMacroproceso As Integer, ByVal idEmpresa As Integer) As DsMacroproceso
            Dim daoMacroproceso As IDaoMacroproceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMacroproceso)
            Return daoMacroproceso.ConsultarMacroprocesoPorIdentificador(idMacroproceso, idEmpresa)
        End Function

        Function BuscarMacroprocesoPorDescripcion(ByVal idEmpresa As Integer, ByVal macroproceso As String) As DsMacroproceso
            Dim daoMacroproceso As IDaoMacroproceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMacroproceso)
            Return daoMacroproceso.ConsultarMacroprocesoPorDescripcionPorIdEmpresa(idEmpresa, macroproceso)
        End Function

        Function ConsultarMacroprocesoPorIdMacroproceso(ByVal idMacroproceso As Integer) As DsMacroproceso
            Dim daoMacroproceso As IDaoMacroproceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMacroproceso)
            Return daoMacroproceso.ConsultarMacroProcesoPorIdMacroproceso(idMacroproceso)
        End Function
        ''' <summary>
        ''' Has no As clause, so its declared return type is Object, and the value it returns is the
        ''' Integer from the DAO save. Only row 0 of TblMacroproceso is validated, so the dataset
        ''' needs at least one row.
        ''' </summary>
        Function GuardarMacroproceso(ByVal macroproceso As DsMacroproceso)
            Dim daoMacroproceso As IDaoMacroproceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMacroproceso)
            Dim dsMac As DsMacroproceso = daoMacroproceso.ConsultarMacroprocesoPorDescripcionPorIdEmpresa(macroproceso.TblMacroproceso(0).idEmpresa, macroproceso.TblMacroproceso(0).descripcionMacroproceso)
            If dsMac.TblMacroproceso.Count > 0 Then
                ' A match with the same id is the macroprocess being edited and passes. For
                ' example, saving id 3 named X fails only when another id, such as 8, already uses
                ' X in that company.
                If dsMac.TblMacroproceso(0).idMacroproceso <> macroproceso.TblMacroproceso(0).idMacroproceso Then
                    Dim ExceptionLogicaNegocio As New ExceptionLogicaNegocio
                    Dim ErrorLogicaNegocio As New ErrorLogicaNegocio
                    ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.MacroprocesoExistePorNombreYEmpresa, macroproceso.TblMacroproceso(0).descripcionMacroproceso)
                    ExceptionLogicaNegocio.agregarError(ErrorLogicaNegocio)
                    Throw ExceptionLogicaNegocio
                End If
            End If
            ' Unlike the name check, this code check runs whatever the code holds; the whole
            ' dataset goes to the lookup, and a match under another id throws.
            dsMac = daoMacroproceso.ObtenerMacroprocesoPorCodigoYEmpresa(macroproceso)
            If dsMac.TblMacroproceso.Count > 0 Then
                If dsMac.TblMacroproceso(0).idMacroproceso <> macroproceso.TblMacroproceso(0).idMacroproceso Then
                    Dim ExceptionLogicaNegocio As New ExceptionLogicaNegocio
                    Dim ErrorLogicaNegocio As New ErrorLogicaNegocio
                    ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.MacroprocesoExistePorCodigoYEmpresa, macroproceso.TblMacroproceso(0).codigo)
                    ExceptionLogicaNegocio.agregarError(ErrorLogicaNegocio)
                    Throw ExceptionLogicaNegocio
                End If
            End If
            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Stays 0 if the DAO save throws, but the exception is rethrown, so that 0 never
            ' reaches the Return.
            Dim idMacro As Integer = 0
            Try
                DB.BeginTran()
                idMacro = daoMacroproceso.GuardarMacroproceso(macroproceso, DB)
                DB.CommitTran()
            Catch ex As Exception
                DB.RollbackTran()
                Throw ex
            Finally
                DB.Close()
            End Try
            ' Returns the id from the DAO save. It is read only after the Finally block has closed
            ' the connection.
            Return idMacro
        End Function

    End Class
End Namespace
