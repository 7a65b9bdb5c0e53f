Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO

Namespace GestorRERO
''' <summary>
''' Business rules for a company's chart-of-accounts entries: lookups, saves with uniqueness checks,
''' and deletion blocked while the account is used in event records. A single shared instance is
''' obtained through getInstance.
''' </summary>
Public Class GestorCuentaPuc
    Private Shared instance As GestorCuentaPuc = Nothing
    Private Sub New()

    End Sub

    Public Shared Function getInstance() As GestorCuentaPuc
        If IsNothing(instance) Then
            instance = New GestorCuentaPuc()
        End If

        Return instance
    End Function

    ''' <summary>
    ''' Consulta las cuentas asociadas a una empresa de servicios
    ''' </summary>
    ''' <param name="idEmpresa">identificador de la empresa</param>
    ''' <returns>Dataset con la informacion de las cuentas de una empresa de servicios</returns>
    ''' <remarks></remarks>
    Public Function ConsultarCuentasPucPorIdEmpresa(ByVal idEmpresa As Integer) As DsCuentaPuc
        Dim daoCuenta As IDaoCuentaPuc
        daoCuenta = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCuentaPuc)
        Return daoCuenta.ConsultarCuentasPucPorIdEmpresa(idEmpresa)
    End Function


    ''' <summary>
    ''' Elimina una cuenta perteneciente al ''Catalogo unico de cuentas''
    ''' de una empresa
    ''' Si la cuenta posee alguna relacion y por ende
    ''' sustentacion de un evento operativo entonces no
    ''' se podra eliminar
    ''' </summary>
    ''' <param name="idCuentaPuc">Codigo unico de la cuenta que se desea eliminar</param>
    ''' <remarks></remarks>
    Public Sub EliminarCuentaPuc(ByVal idCuentaPuc As Integer)
        Dim daoCuentaPuc As IDaoCuentaPuc
        daoCuentaPuc = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCuentaPuc)

        'VALIDACIONES:

        'Se valida si la cuenta esta siendo usada en el registro de eventos
        Dim cantidadCuentas As Integer
        ' Any use of the account in an event record blocks deletion. The check runs before the
        ' transaction opens, so a refused delete writes nothing. The message is formatted with the
        ' account id, not its code.
        cantidadCuentas = daoCuentaPuc.ContarCuentaEnCuentaRegistroDeEvento(idCuentaPuc)
        If cantidadCuentas > 0 Then
            Dim errores As ExceptionLogicaNegocio
            Dim error1 As ErrorLogicaNegocio
            errores = New ExceptionLogicaNegocio()
            error1 = New ErrorLogicaNegocio()
            error1.Descripcion = String.Format(My.Resources.DescripcionErrores.EventoTieneCuenta, idCuentaPuc)
            errores.agregarError(error1)
            Throw errores
        End If

        'Se elimina la cuenta.
        Dim dataBase As IDataBase
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try
            dataBase.BeginTran()
            daoCuentaPuc.EliminarCuenta(idCuentaPuc, dataBase)
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Consulta una cuenta por codigo y empresa
    ''' </summary>
    ''' <param name="codigoCuenta">codigo de la cuenta</param>
    ''' <param name="idEmpresa">identificador de la empresa</param>
    ''' <returns>Dataset con la informacion de la cuenta</returns>
    ''' <remarks></remarks>
    Public Function ConsultarCuentaPucPorCodigoAndEmpresa(ByVal codigoCuenta As Integer, ByVal idEmpresa As Integer) As DsCuentaPuc
        Dim daoCuenta As IDaoCuentaPuc
        daoCuenta = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCuentaPuc)
        Return daoCuenta.ConsultarCuentaPorCodigo(codigoCuenta, idEmpresa)
    End Function


    ''' <summary>
    ''' Consulta una cuenta por nombre y empresa
    ''' </summary>
    ''' <param name="nombreCuenta">nombre de la cuenta, puede ser parte del nombre real</param>
    ''' <param name="idEmpresa">identificador de la empresa</param>
    ''' <returns>Dataset con la informacion de la cuenta</returns>
    ''' <remarks></remarks>
    Public Function ConsultarCuentaPucPorNombreAndEmpresa(ByVal nombreCuenta As String, ByVal idEmpresa As Integer) As DsCuentaPuc
        Dim daoCuenta As IDaoCuentaPuc
        daoCuenta = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCuentaPuc)
        Return daoCuenta.ConsultarCuentaPorDescripcion(nombreCuenta, idEmpresa)
    End Function


    ''' <summary>
    ''' Consulta una cuenta por su identificador
    ''' </summary>
    ''' <param name="idCuentaPuc">identificador de la cuenta</param>
    ''' <returns>Dataset con la informacion de la cuenta</returns>
    ''' <remarks></remarks>
    Public Function ConsultarCuentaPucPorIdentificador(ByVal idCuentaPuc As Integer) As DsCuentaPuc
        Dim daoCuenta As IDaoCuentaPuc
        daoCuenta = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCuentaPuc)
        Return daoCuenta.ConsultarCuentaPoridentificador(idCuentaPuc)
    End Function

    ''' <summary>
    ''' Guarda la informacion de una cuenta perteneciente
    ''' al ''Catalogo unico de cuentas''
    ''' </summary>
    ''' <param name="cuenta">dataset con la informacion a guardar</param>
    ''' <remarks></remarks>
    Public Function GuardarCuentaPuc(ByVal cuenta As DsCuentaPuc)
        Dim daoCuenta As IDaoCuentaPuc
        daoCuenta = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCuentaPuc)

        'VALIDACIONES.
        Dim dsTmp As DsCuentaPuc
        ' Looks for an account of the same company with the same code and name. The arguments go
        ' company, code, name, which differs from the order in the method name. Only the first
        ' match is compared, and a different idCuentaPuc means another account already holds this
        ' pair, so the save is refused. Only row 0 of TblCuentaPuc is read.
        dsTmp = daoCuenta.ConsultarCuentaPorNombreAndCodigoAndidEmpresa(cuenta.TblCuentaPuc(0).idEmpresa, cuenta.TblCuentaPuc(0).codigoCuenta, cuenta.TblCuentaPuc(0).nombreCuenta)

        If dsTmp.TblCuentaPuc.Count > 0 Then
            'En dado caso que la cuenta ya exista y tenga el mismo identificador diferente de "-1" entonces era una modificación, caso contrario es una validación de que ya existe y no se puede crear.
            If dsTmp.TblCuentaPuc(0).idCuentaPuc <> cuenta.TblCuentaPuc(0).idCuentaPuc Then
                Dim errores As ExceptionLogicaNegocio
                Dim error1 As ErrorLogicaNegocio
                errores = New ExceptionLogicaNegocio()
                error1 = New ErrorLogicaNegocio()
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCuentaRepetida, cuenta.TblCuentaPuc(0).codigoCuenta, cuenta.TblCuentaPuc(0).nombreCuenta)
                errores.agregarError(error1)
                Throw errores
            End If
        End If

        'Se valida si ya existe el código en la misma empresa
        If cuenta.TblCuentaPuc(0).codigo <> "" Then
            dsTmp = daoCuenta.ConsultarCuentaPorCodigoAndidEmpresa(cuenta.TblCuentaPuc(0).idEmpresa, cuenta.TblCuentaPuc(0).codigo)

            If dsTmp.TblCuentaPuc.Count > 0 Then
                'En dado caso que una cuenta ya tenga el mismo código en la misma empresa
                If dsTmp.TblCuentaPuc(0).idCuentaPuc <> cuenta.TblCuentaPuc(0).idCuentaPuc Then
                    Dim errores As ExceptionLogicaNegocio
                    Dim error1 As ErrorLogicaNegocio
                    errores = New ExceptionLogicaNegocio()
                    error1 = New ErrorLogicaNegocio()
                    error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCodigoCuentaRepetido, cuenta.TblCuentaPuc(0).codigo)
                    errores.agregarError(error1)
                    Throw errores
                End If
            End If
        End If

        Dim dataBase As IDataBase
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim idCuenta As Integer

        Try
            dataBase.BeginTran()
            ' The save runs alone in its own transaction, and the id returned by the DAO is what
            ' this function returns after the commit.
            idCuenta = daoCuenta.GuardarCuentaPuc(cuenta, dataBase)
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try

        Return idCuenta
    End Function

End Class
End Namespace
