' Manages the email addresses of a funcionario through a single shared instance. A save rejects an
' address the same funcionario already has under another id, and a delete refuses to remove a
' funcionario's last address. Both writes run in their own transaction, which commits or rolls
' back and then always closes the connection.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio

Namespace GestorConfiguracion
Public Class GestorCorreo

#Region "Atributos"

    ''' <summary>
    ''' Created on the first call to getInstance and reused afterwards; it holds no other state.
    ''' </summary>
    Private Shared instance As GestorCorreo = Nothing

#End Region

#Region "Constructores"

    Private Sub New()
    End Sub

    Public Shared Function getInstance() As GestorCorreo
        If (IsNothing(instance)) Then
            instance = New GestorCorreo
        End If
        Return instance
    End Function

#End Region

    ''' <summary>
    ''' Only row 0 is read. A match with the same idCorreo is the address being edited and passes.
    ''' For example, saving address 4 unchanged passes, while the same address already stored as id
    ''' 6 for that funcionario throws. No return type is declared, so it returns Object.
    ''' </summary>
    Public Function GuardarCorreo(ByVal correo As DsCorreo)

        Dim DaoCorreo As IDaoCorreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCorreo)

        Dim dsCorreoRepetido As DsCorreo = DaoCorreo.ConsultarCorreoPordireccionCorreoAndidFuncionario(correo.TblCorreo(0).direccionCorreo, correo.TblCorreo(0).idFuncionario)
        If (dsCorreoRepetido.TblCorreo.Count > 0 AndAlso dsCorreoRepetido.TblCorreo(0).idCorreo <> correo.TblCorreo(0).idCorreo) Then
            Dim excepcionALogicaNegocio As New ExceptionLogicaNegocio
            Dim errorNegocio As ErrorLogicaNegocio
            errorNegocio = New ErrorLogicaNegocio()
            errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCorreoRepetido, correo.TblCorreo(0).direccionCorreo)
            excepcionALogicaNegocio.agregarerror(errorNegocio)
            Throw excepcionALogicaNegocio
        End If

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim idCorreo As Integer
        Try
            db.BeginTran()
            idCorreo = DaoCorreo.GuardarCorreo(correo, db)

            db.CommitTran()
        Catch ex As Exception
            ' Undoes the partial save before rethrowing; the Finally below closes the connection
            ' either way.
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try

        Return idCorreo

    End Function

    Public Function ConsultarCorreoPoridCorreo(ByVal idCorreo As Integer) As DsCorreo

        Dim DaoCorreo As IDaoCorreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCorreo)

        Return DaoCorreo.ConsultarCorreoPoridCorreo(idCorreo)

    End Function

    Public Function ConsultarCorreoPoridFuncionario(ByVal idFuncionario As Integer) As DsCorreo

        Dim DaoCorreo As IDaoCorreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCorreo)

        Return DaoCorreo.ConsultarCorreoPoridFuncionario(idFuncionario)

    End Function

    ''' <summary>
    ''' The address is looked up by id only to find its funcionario, and then all of that
    ''' funcionario's addresses are counted. A funcionario with 2 addresses can drop one; with
    ''' exactly 1 the delete is refused. An unknown id makes indexing row 0 throw before anything
    ''' changes.
    ''' </summary>
    Public Sub EliminarCorreo(ByVal id As Integer)

        Dim DaoCorreo As IDaoCorreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCorreo)
        Dim dsCorreo As DsCorreo = DaoCorreo.ConsultarCorreoPoridCorreo(id)
        Dim dsCorreoFuncionario As DsCorreo = DaoCorreo.ConsultarCorreoPoridFuncionario(dsCorreo.TblCorreo(0).idFuncionario)
        If (dsCorreoFuncionario.TblCorreo.Rows.Count = 1) Then
            Dim excepcionALogicaNegocio As New ExceptionLogicaNegocio
            Dim errorNegocio As ErrorLogicaNegocio
            errorNegocio = New ErrorLogicaNegocio()
            errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCorreo, dsCorreo.TblCorreo(0).idCorreo)
            excepcionALogicaNegocio.agregarerror(errorNegocio)
            Throw excepcionALogicaNegocio
        End If

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            DaoCorreo.EliminarCorreo(id, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

End Class
End Namespace
