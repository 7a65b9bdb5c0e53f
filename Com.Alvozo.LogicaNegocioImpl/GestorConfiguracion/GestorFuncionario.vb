Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Imports CM = Com.Alvozo.Comunes

Namespace GestorConfiguracion
''' <summary>
''' Business rules for staff members and their e-mails. One shared instance per process; queries go
''' to the DAO, and saves and deletes validate first, then write inside one transaction.
''' </summary>
Public Class GestorFuncionario
#Region "Patron Singlenton implementado por las instancias de cualquier proceso"
    Private Shared instance As GestorFuncionario = Nothing
    Private Sub New()
    End Sub
    ''' <summary>
    ''' Creates the shared instance on the first call; every later call returns that same object.
    ''' </summary>
    Public Shared Function getInstance() As GestorFuncionario
        If IsNothing(instance) Then
            instance = New GestorFuncionario
        End If
        Return instance
    End Function
#End Region

    Public Function ConsultarFuncionarios(ByVal idEmpresa As Integer) As DsFuncionario
        Dim daoFuncionario As IDaoFuncionario
        daoFuncionario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFuncionario)
        Return daoFuncionario.ConsultarFuncionarioPoridEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Agrega o modifica un funcionario con su correo asociado
    ''' </summary>
    ''' <param name="funcionario">Funcionario a agregar o modificar</param>
    ''' <param name="correo">Correo Asociado al funcionario</param>
    Public Function GuardarFuncionario(ByVal funcionario As DsFuncionario, ByVal correo As DsCorreo)
        ' Only row 0 of the staff dataset is read. An empty TblFuncionario throws on the first
        ' index, before any query runs.
        Dim daoFuncionario As IDaoFuncionario
        Dim daoCorreo As IDaoCorreo
        Dim funcionarioBD As DsCorreo
        Dim conBD As DsFuncionario
        daoFuncionario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFuncionario)
        daoCorreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCorreo)
        ' Starts empty so the e-mail check below sees zero stored e-mails for a new staff member
        ' (idFuncionario 0), where no lookup is made.
        funcionarioBD = New DsCorreo
        Dim idFuncionario As Integer
        ' Validar que no tenga un nombre repetido
        If funcionario.TblFuncionario(0).nombreFuncionario <> "" Then
            ' An empty name skips this check. A match with another id is a duplicate. A match with
            ' the same id is the record being edited, so it can keep its own name.
            conBD = daoFuncionario.ConsultarFuncionarioPornombreFuncionarioAndidEmpresaParaGuardar(funcionario.TblFuncionario(0).nombreFuncionario, funcionario.TblFuncionario(0).idEmpresa)
            If conBD.TblFuncionario.Count > 0 Then
                ' Puede que fue el mismo que se consultó por lo que NO hay duplicidad de clave primaria
                If conBD.TblFuncionario(0).idFuncionario <> funcionario.TblFuncionario(0).idFuncionario Then
                    Dim excepcion As New ExceptionLogicaNegocio
                    Dim error_usr As ErrorLogicaNegocio
                    error_usr = New ErrorLogicaNegocio
                    error_usr.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorNombreFuncionarioRepetido, funcionario.TblFuncionario(0).nombreFuncionario)
                    excepcion.agregarError(error_usr)
                    Throw excepcion
                End If
            End If
        End If


        ' Validar que no tenga un codigo repetido
        If funcionario.TblFuncionario(0).codigo <> "" Then
            ' Same rule for the code: an empty code skips the check, and a match on the same id
            ' passes.
            conBD = daoFuncionario.ConsultarFuncionarioPorCodigoFuncionarioAndidEmpresa(funcionario.TblFuncionario(0).codigo, funcionario.TblFuncionario(0).idEmpresa)
            If conBD.TblFuncionario.Count > 0 Then
                ' Puede que fue el mismo que se consultó por lo que NO hay duplicidad de clave primaria
                If conBD.TblFuncionario(0).idFuncionario <> funcionario.TblFuncionario(0).idFuncionario Then
                    Dim excepcion As New ExceptionLogicaNegocio
                    Dim error_usr As ErrorLogicaNegocio
                    error_usr = New ErrorLogicaNegocio
                    error_usr.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCodigoFuncionarioRepetido, funcionario.TblFuncionario(0).codigo)
                    excepcion.agregarError(error_usr)
                    Throw excepcion
                End If
            End If
        End If


        ' Only an existing record (id > 0) can have stored e-mails to look up.
        If funcionario.TblFuncionario(0).idFuncionario > 0 Then
            funcionarioBD = daoCorreo.ConsultarCorreoPoridFuncionario(funcionario.TblFuncionario(0).idFuncionario)
        End If
        ' Validación funcionario con Correo
        If (correo.TblCorreo.Rows.Count = 0 And funcionario.TblFuncionario(0).idFuncionario = 0) Or (funcionarioBD.TblCorreo.Rows.Count = 0 And funcionario.TblFuncionario(0).idFuncionario > 0) Then
            ' Reached when a new staff member comes with no e-mail, or an existing one has none
            ' stored. For an edit, only stored e-mails count, not the ones sent with it.
            Dim excepcion As New ExceptionLogicaNegocio
            Dim error_usr As ErrorLogicaNegocio
            error_usr = New ErrorLogicaNegocio
            error_usr.Descripcion = My.Resources.DescripcionErrores.ErrorFuncioanrioSinCorreo
            excepcion.agregarError(error_usr)
            Throw excepcion
        End If

        Dim dbConn As IDataBase
        dbConn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            ' Staff member and e-mail are written in one transaction. Any failure rolls both back
            ' and is rethrown, and the connection is closed on every path.
            dbConn.BeginTran()
            ' Guarda el funcionario
            idFuncionario = daoFuncionario.GuardarFuncionario(funcionario, dbConn)
            ' Guarda correos del funcionario
            If correo.TblCorreo.Rows.Count > 0 Then
                ' Only row 0 is given the id returned by the save above, so the staff member must
                ' be saved before the e-mail.
                correo.TblCorreo(0).idFuncionario = idFuncionario
                daoCorreo.GuardarCorreo(correo, dbConn)
            End If

            dbConn.CommitTran()
        Catch ex As Exception
            dbConn.RollbackTran()
            Throw ex
        Finally
            dbConn.Close()
        End Try
        ' This is the value returned by the DAO save above.
        Return idFuncionario
    End Function

    ''' <summary>
    ''' Consultar la informacion de un Funcionario.
    ''' </summary>
    ''' <param name="idFuncionario">Identificador el Funcionario a Consultar</param>
    ''' <returns>Dataset con la información del Funcionario</returns>
    Public Function ConsultarFuncionarioPoridFuncionario(ByVal idFuncionario As Integer) As DsFuncionario
        Dim daoFuncionario As IDaoFuncionario
        daoFuncionario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFuncionario)
        Return daoFuncionario.ConsultarFuncionarioPoridFuncionario(idFuncionario)
    End Function

    Public Function ConsultarFuncionarioPornombreFuncionarioAndidEmpresa(ByVal nombreFuncionario As String, ByVal idEmpresa As Integer) As DsFuncionario
        Dim daoFuncionario As IDaoFuncionario
        daoFuncionario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFuncionario)
        Return daoFuncionario.ConsultarFuncionarioPornombreFuncionarioAndidEmpresa(nombreFuncionario, idEmpresa)
    End Function

    ''' <summary>
    ''' Elimina la información referente a un Funcionario.
    ''' </summary>
    ''' <param name="id">Identificador del Funcionario a Eliminar</param>
    Public Sub EliminarFuncionario(ByVal id As Integer)
        Dim daoFuncionario As IDaoFuncionario
        Dim daoCorreo As IDaoCorreo
        Dim dbConn As IDataBase
        ' Validar que no tenga acciones asociadas como ejecutor
        daoFuncionario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFuncionario)
        ' Deletion is refused while the staff member is executor or supervisor of any treatment
        ' action. Both cases use the same message, and both checks run before any write.
        If daoFuncionario.ContarFuncionarioEjecutorEnAccionTratamiento(id) > 0 Then
            Dim excepcion As New ExceptionLogicaNegocio
            Dim error_usr As ErrorLogicaNegocio
            error_usr = New ErrorLogicaNegocio
            error_usr.Descripcion = String.Format(My.Resources.DescripcionErrores.FuncionarioTieneAcciones, id)
            excepcion.agregarError(error_usr)
            Throw excepcion
        End If

        ' Validar que no tenga acciones asociadas como supervisor
        If daoFuncionario.ContarFuncionarioSupervisorEnAccionTratamiento(id) > 0 Then
            Dim excepcion As New ExceptionLogicaNegocio
            Dim error_usr As ErrorLogicaNegocio
            error_usr = New ErrorLogicaNegocio
            error_usr.Descripcion = String.Format(My.Resources.DescripcionErrores.FuncionarioTieneAcciones, id)
            excepcion.agregarError(error_usr)
            Throw excepcion
        End If

        dbConn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            ' Eliminación correos
            dbConn.BeginTran()
            daoCorreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCorreo)
            Dim correosFuncionario As DsCorreo
            ' Consulta correos asociados al funcionario
            correosFuncionario = daoCorreo.ConsultarCorreoPoridFuncionario(id)
            For Each correoRow As DsCorreo.TblCorreoRow In correosFuncionario.TblCorreo
                ' Eliminar correos
                daoCorreo.EliminarCorreo(correoRow.idCorreo, dbConn)
            Next

            ' Eliminar asociaciones de Alertas de Funcionario
            Dim alertasFuncionario As DsAlerta
            ' This lookup uses the open transaction's connection, unlike the e-mail lookup above.
            alertasFuncionario = daoFuncionario.ConsultarAlertasPorIdFuncionario(id, dbConn)
            For Each filaAlerta As DsAlerta.TblAlertaRow In alertasFuncionario.TblAlerta
                daoFuncionario.EliminarAlerta(filaAlerta.idAlertaFuncionario, dbConn)
            Next

            ' Eliminar Funcionario
            daoFuncionario.EliminarFuncionario(id, dbConn)
            dbConn.CommitTran()
        Catch ex As Exception
            dbConn.RollbackTran()
            Throw ex
        Finally
            dbConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Consultar el nombre de un funcionario por el idCorreo
    ''' </summary>
    ''' <param name="idCorreo">Identificador del correo</param>
    ''' <returns>nombre del funcionario</returns>
    Public Function ObtenerNombreFuncionarioPorIdCorreo(ByVal idCorreo As Integer) As DsFuncionario
        Dim daoFuncionario As IDaoFuncionario
        daoFuncionario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFuncionario)
        Return daoFuncionario.ObtenerNombreFuncionarioPoridCorreo(idCorreo)
    End Function


    ''' <summary>
    ''' Retorna la lista de funcionarios de un idCargo
    ''' </summary>
    ''' <param name="idCargo">Identificador del cargo a consultar</param>
    ''' <returns>DataSet con la lista de funcionarios por idCargo </returns>
    Public Function ConsultarFuncionariosPorIdCargo(ByVal idCargo As Integer) As DsFuncionario
        Dim daoFuncionario As IDaoFuncionario
        daoFuncionario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFuncionario)
        Return daoFuncionario.ConsultarFuncionariosPorIdCargo(idCargo)
    End Function

    Public Function consultarFuncionariosPorArea(ByVal idArea As Integer) As DsFuncionario
        Dim daoFuncionario As IDaoFuncionario
        daoFuncionario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFuncionario)
        Return daoFuncionario.ConsultarFuncionariosPorArea(idArea)

    End Function
End Class
End Namespace
