' Provides lookups and a guarded save for loss types, which are scoped by company. Each method
' fetches an IDaoTipoPerdida from LocalizadorAccesoDatos on every call. A duplicate description or
' code is thrown as an ExceptionLogicaNegocio holding one ErrorLogicaNegocio formatted from a
' resource template. The save runs in a transaction on an IDataBase from the same locator and
' returns the id produced by the DAO.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO


Namespace GestorRERO
    Public Class GestorTipoPerdida
        ''' <summary>
        ''' Holds the single lazily created instance; the private constructor leaves getInstance as
        ''' the only way in.
        ''' </summary>
        Private Shared instance As GestorTipoPerdida = Nothing

        Private Sub New()
        End Sub
        ''' <summary>
        ''' Builds the instance on the first call; every later call returns the same object.
        ''' </summary>
        Public Shared Function getInstance() As GestorTipoPerdida

            If IsNothing(instance) Then
                instance = New GestorTipoPerdida()
            End If

            Return instance

        End Function

        Public Function ConsultarTiposDePerdidaPorIdEmpresa(ByVal idEmpresa As Integer) As DsTipoPerdida
            Dim daoTipoPerdidaObject As IDaoTipoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoPerdida)
            Return daoTipoPerdidaObject.ConsultarTiposDePerdidaPorIdEmpresa(idEmpresa)

        End Function

        Public Function ConsultarTipoPerdidaPorIdTipoPerdida(ByVal idTipoPerdida As Integer) As DsTipoPerdida
            Dim daoTipoPerdidaObject As IDaoTipoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoPerdida)
            Return daoTipoPerdidaObject.ConsultarTipoPerdidaPorIdTipoPerdida(idTipoPerdida)
        End Function

        ''' <summary>
        ''' Has no As clause, so its declared return type is Object; it returns the Integer from the
        ''' DAO save. Only row 0 of TblTipoPerdida is validated, so the dataset must hold at least
        ''' one row.
        ''' </summary>
        Public Function GuardarTipoPerdida(ByVal tipoPerdida As DsTipoPerdida)
            Dim daoTipoPerdidaObject As IDaoTipoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoPerdida)
            Dim dsResult As DsTipoPerdida = daoTipoPerdidaObject.ConsultarTipoPerdidaPorDescripcionAndidEmpresa(tipoPerdida.TblTipoPerdida(0).idEmpresa, tipoPerdida.TblTipoPerdida(0).descripcionTipo)
            If dsResult.TblTipoPerdida.Count > 0 Then
                ' A match under the same id is the type being edited and passes. For example,
                ' saving id 1 described as X throws only when X already belongs to another id,
                ' such as 3, in that company.
                If dsResult.TblTipoPerdida(0).idTipoPerdida <> tipoPerdida.TblTipoPerdida(0).idTipoPerdida Then
                    Dim ExceptionLogicaNegocio As New ExceptionLogicaNegocio
                    Dim ErrorLogicaNegocio As New ErrorLogicaNegocio
                    ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorTipoPerdidaRepetido, tipoPerdida.TblTipoPerdida(0).descripcionTipo)
                    ExceptionLogicaNegocio.agregarError(ErrorLogicaNegocio)
                    Throw ExceptionLogicaNegocio
                End If
            End If
            ' The code check runs only when a code is given; a Nothing code also equals "" in VB,
            ' so it is skipped as well.
            If tipoPerdida.TblTipoPerdida(0).codigo <> "" Then
                dsResult = daoTipoPerdidaObject.ConsultarTipoPerdidaPorCodigoAndIdEmpresa(tipoPerdida.TblTipoPerdida(0).idEmpresa, tipoPerdida.TblTipoPerdida(0).codigo)
                If dsResult.TblTipoPerdida.Count > 0 Then
                    If dsResult.TblTipoPerdida(0).idTipoPerdida <> tipoPerdida.TblTipoPerdida(0).idTipoPerdida Then
                        Dim ExceptionLogicaNegocio As New ExceptionLogicaNegocio
                        Dim ErrorLogicaNegocio As New ErrorLogicaNegocio
                        ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCodigoTipoPerdidaRepetido, tipoPerdida.TblTipoPerdida(0).codigo)
                        ExceptionLogicaNegocio.agregarError(ErrorLogicaNegocio)
                        Throw ExceptionLogicaNegocio
                    End If
                End If
            End If
            Dim dtb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Stays 0 only if the save throws, and then the rethrow keeps this value from being
            ' returned.
            Dim idTipoPerdidaAgregado As Integer = 0
            Try
                dtb.BeginTran()
                idTipoPerdidaAgregado = daoTipoPerdidaObject.GuardarTipoPerdida(tipoPerdida, dtb)
                dtb.CommitTran()
            Catch ex As Exception
                dtb.RollbackTran()
                Throw ex
            Finally
                ' Closes the connection after the commit or the rollback.
                dtb.Close()
            End Try
            Return idTipoPerdidaAgregado
        End Function
    End Class
End Namespace
