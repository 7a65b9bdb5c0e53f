' Business rules for the link rows that pair a threat with a control (DsAmenazaControl). A save is
' refused when the pair of idAmenaza and idControl already has a row, and a delete is refused
' while a study count still references the link. Each write that passes its check runs in its own
' transaction on an IDataBase obtained per call. Lookups forward their arguments unchanged to the
' DAO, which is also resolved on every call.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports System.Resources

Namespace GestorConfiguracion
    Public Class GestorAmenazaControl

        ''' <summary>
        ''' The single shared instance, built lazily by getInstance; the private constructor blocks
        ''' direct creation.
        ''' </summary>
        Private Shared instance As GestorAmenazaControl = Nothing

        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorAmenazaControl
            If IsNothing(instance) Then
                instance = New GestorAmenazaControl
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Only row 0 of amenazaControl is checked. Unlike the threat save, any existing row for
        ''' the same pair throws, with no id comparison, so saving an already existing link again is
        ''' also rejected; for example, saving threat 3 with control 8 fails once a 3/8 row exists.
        ''' </summary>
        Public Sub GuardarAmenazaControl(ByVal amenazaControl As DsAmenazaControl)
            Dim daoAmenazaControl As IDaoAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenazaControl)

            Dim dsAmenazaControlTmp As DsAmenazaControl = daoAmenazaControl.ConsultarAmenazaControlPoridAmenazaAndidControl(amenazaControl.TblAmenazaControl(0).idAmenaza, amenazaControl.TblAmenazaControl(0).idControl)
            If dsAmenazaControlTmp.TblAmenazaControl.Count > 0 Then
                Dim exceptionNegocio As New ExceptionLogicaNegocio
                Dim errorNegocio As New ErrorLogicaNegocio
                errorNegocio.Descripcion = My.Resources.DescripcionErrores.RelacionYaExiste
                exceptionNegocio.agregarError(errorNegocio)
                Throw exceptionNegocio
            End If

            ' The save is written inside a transaction: on any exception it rolls back and
            ' rethrows, and Close in Finally runs in either case.
            Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                database.BeginTran()
                Dim id As Long = daoAmenazaControl.GuardarAmenazaControl(amenazaControl, database)
                database.CommitTran()
            Catch ex As Exception
                database.RollbackTran()
                Throw ex
            Finally
                database.Close()
            End Try
        End Sub


        Public Function ConsultarAmenazaControlPoridAmenazaControl(ByVal idAmenazaControl As Integer) As DsAmenazaControl
            Dim daoAmenazaControl As IDaoAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenazaControl)
            Return daoAmenazaControl.ConsultarAmenazaControlPoridAmenazaControl(idAmenazaControl)
        End Function

        Public Function ConsultarAmenazaControlPoridAmenaza(ByVal idAmenaza As Integer) As DsAmenazaControl
            Dim daoAmenazaControl As IDaoAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenazaControl)
            Return daoAmenazaControl.ConsultarAmenazaControlPoridAmenaza(idAmenaza)
        End Function

        Public Function ConsultarAmenazaControlPoridAmenazaAndidControl(ByVal idAmenaza As Integer, ByVal idControl As Integer) As DsAmenazaControl
            Dim daoAmenazaControl As IDaoAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenazaControl)
            Return daoAmenazaControl.ConsultarAmenazaControlPoridAmenazaAndidControl(idAmenaza, idControl)
        End Function

        Public Sub EliminarAmenazaControl(ByVal id As Integer)
            Dim daoAmenazaControl As IDaoAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenazaControl)

            ' A nonzero count blocks the delete before any transaction is opened, and the error
            ' message is formatted with the link id.
            Dim cantidad As Integer = daoAmenazaControl.ContarAmenazaControlEnAmenazaControlEstudio(id)
            If cantidad > 0 Then
                Dim exceptionNegocio As New ExceptionLogicaNegocio
                Dim errorNegocio As New ErrorLogicaNegocio
                errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.RelacionExisteEnEstudio, id)
                exceptionNegocio.agregarError(errorNegocio)
                Throw exceptionNegocio
            End If


            ' The delete itself is the only step inside the transaction.
            Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                database.BeginTran()
                daoAmenazaControl.EliminarAmenazaControl(id, database)
                database.CommitTran()
            Catch ex As Exception
                database.RollbackTran()
                Throw ex
            Finally
                database.Close()
            End Try
        End Sub


    End Class
End Namespace
