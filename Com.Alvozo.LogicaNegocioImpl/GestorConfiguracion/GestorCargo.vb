' Business rules for cargo records. GuardarCargo rejects a cargo whose name repeats within the
' same empresa and area, or whose codigo repeats within the same empresa, then writes it inside a
' transaction. EliminarCargo refuses deletion while funcionarios still reference the cargo. The
' remaining methods forward queries to the IDaoCargo fetched from LocalizadorAccesoDatos on each
' call. Both writes follow one pattern: the DAO call receives an IDataBase whose transaction is
' committed on success, rolled back and rethrown on error, and closed in every case.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio

Namespace GestorConfiguracion
    Public Class GestorCargo
        ''' <summary>
        ''' Single shared instance, created on the first getInstance call and reused on every later
        ''' call.
        ''' </summary>
        Private Shared instance As GestorCargo = Nothing

        Private Sub New()

        End Sub

        Public Shared Function getInstance() As GestorCargo
            If IsNothing(instance) Then
                instance = New GestorCargo()
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Only row 0 of cargo.TblCargo is read, so the dataset must hold at least one row. A match
        ''' returned by a lookup counts as a conflict only when its idCargo differs from the one
        ''' being saved. Re-saving an existing cargo under its own name and codigo therefore passes.
        ''' For example, saving idCargo 5 named X passes if the lookup returns idCargo 5, but throws
        ''' if it returns idCargo 7.
        ''' </summary>
        Public Sub GuardarCargo(ByVal cargo As DsCargo)
            Dim daoCargo As IDaoCargo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCargo)
            Dim dscargo1 As DsCargo = daoCargo.ConsultarCargoPoridEmpresaAndidAreaAndnombreCargo(cargo.TblCargo(0).idEmpresa, cargo.TblCargo(0).idArea, cargo.TblCargo(0).nombreCargo)
            If dscargo1.TblCargo.Count > 0 AndAlso dscargo1.TblCargo(0).idCargo <> cargo.TblCargo(0).idCargo Then
                Dim exceptionLogica As New ExceptionLogicaNegocio()
                Dim errorLogica As New ErrorLogicaNegocio()
                errorLogica.Descripcion = String.Format(My.Resources.DescripcionErrores.CargoExistePorConsultarCargoPoridEmpresaAndidAreaAndnombreCargo, cargo.TblCargo(0).nombreCargo)
                exceptionLogica.agregarError(errorLogica)
                Throw exceptionLogica
            End If
            ' The second uniqueness check covers codigo within the empresa and ignores the area.
            dscargo1 = daoCargo.ConsultarCargoPoridEmpresaAndCodigo(cargo.TblCargo(0).idEmpresa, cargo.TblCargo(0).codigo)
            If dscargo1.TblCargo.Count > 0 AndAlso dscargo1.TblCargo(0).idCargo <> cargo.TblCargo(0).idCargo Then
                Dim exceptionLogica As New ExceptionLogicaNegocio()
                Dim errorLogica As New ErrorLogicaNegocio()
                errorLogica.Descripcion = String.Format(My.Resources.DescripcionErrores.CargoExistePorConsultarCargoPoridEmpresaAndCodigo, cargo.TblCargo(0).codigo)
                exceptionLogica.agregarError(errorLogica)
                Throw exceptionLogica
            End If
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Both checks above run outside this transaction; the DAO write is the only step
            ' inside it.
            Try
                dataBase.BeginTran()
                Dim id As Long = daoCargo.GuardarCargo(cargo, dataBase)
                dataBase.CommitTran()
            Catch e As Exception
                dataBase.RollbackTran()
                Throw e
            Finally
                ' Runs whether the commit succeeded or the rollback rethrew.
                dataBase.Close()
            End Try
        End Sub

        ''' <summary>
        ''' This and the query methods below pass their arguments to the DAO unchanged and return
        ''' its dataset as is.
        ''' </summary>
        Public Function ConsultarCargoPoridCargo(ByVal idCargo As Integer) As DsCargo
            Dim daoCargo As IDaoCargo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCargo)
            Return daoCargo.ConsultarCargoPoridCargo(idCargo)
        End Function

        Public Function ConsultarCargoPoridArea(ByVal idArea As Integer) As DsCargo
            Dim daoCargo As IDaoCargo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCargo)
            Return daoCargo.ConsultarCargoPoridArea(idArea)
        End Function

        Public Function ConsultarCargoPoridEmpresaAndidAreaAndnombreCargo(ByVal idEmpresa As Integer, ByVal idArea As Integer, ByVal nombreCargo As String) As DsCargo
            Dim daoCargo As IDaoCargo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCargo)
            Return daoCargo.ConsultarCargoPoridEmpresaAndidAreaAndnombreCargo(idEmpresa, idArea, nombreCargo)
        End Function

    Public Function ConsultarCargoPoridEmpresa(ByVal idEmpresa As Integer) As DsCargo
      Dim daoCargo As IDaoCargo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCargo)
       Return daoCargo.ConsultarCargoPoridEmpresa(idEmpresa)
    End Function

        Public Sub EliminarCargo(ByVal id As Integer)
            Dim daoCargo As IDaoCargo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCargo)
            ' Counts the funcionarios that reference this cargo. Any count above zero stops the
            ' delete with an ExceptionLogicaNegocio before a transaction is opened.
            Dim cantidad As Integer = daoCargo.ContarCargoEnFuncionario(id)
            If cantidad > 0 Then
                Dim exceptionLogica As New ExceptionLogicaNegocio()
                Dim errorLogica As New ErrorLogicaNegocio()
                errorLogica.Descripcion = String.Format(My.Resources.DescripcionErrores.CargoExistenteEnFuncionario, id)
                exceptionLogica.agregarError(errorLogica)
                Throw exceptionLogica
            End If
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                dataBase.BeginTran()
                daoCargo.EliminarCargo(id, dataBase)
                dataBase.CommitTran()
            Catch e As Exception
                dataBase.RollbackTran()
                Throw e
            Finally
                dataBase.Close()
            End Try
        End Sub

        Public Function BuscarCargoPorIdentificador(ByVal idcargo As Integer, ByVal idEmpresa As Integer) As DsCargo
            Dim daoCargo As IDaoCargo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCargo)
            Return daoCargo.ConsultarCargoPoridCargoAndidEmpresa(idcargo, idEmpresa)
        End Function

        Public Function BuscarCargoPorNombre(ByVal nombre As String, ByVal idEmpresa As Integer) As DsCargo
            Dim daoCargo As IDaoCargo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCargo)
            Return daoCargo.ConsultarAreaOrganizacionalPornombreCargoAndPoridEmpresa(nombre, idEmpresa)
        End Function

    End Class

End Namespace
