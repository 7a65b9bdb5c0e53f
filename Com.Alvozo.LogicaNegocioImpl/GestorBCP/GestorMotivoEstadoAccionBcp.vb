' Business-layer entry point for the reasons attached to an improvement action's state. Reads go
' straight to a DAO fetched from LocalizadorAccesoDatos. Writes get a separate database service,
' begin a transaction on it and pass that same object into each DAO call. On any exception they
' call RollbackTran and rethrow, and Close always runs in Finally. Saving a reason first checks
' whether its text is already used by another reason on the same action, and if so raises a
' business exception instead of writing.
Imports Com.Alvozo.Comunes
Imports System.Data.SqlClient
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio

Namespace GestorBCP
Public Class GestorMotivoEstadoAccionBcp

    ''' <summary>
    ''' Holds the single shared instance, created on the first getInstance call; the private
    ''' constructor keeps code outside the class from making others.
    ''' </summary>
    Private Shared instance As GestorMotivoEstadoAccionBcp = Nothing

    Private Sub New()

    End Sub

    Public Shared Function getInstance() As GestorMotivoEstadoAccionBcp
        If (IsNothing(instance)) Then
            instance = New GestorMotivoEstadoAccionBcp()
        End If
        Return instance
    End Function

    Public Function ConsultarMotivosDeEstadoPorAccionMejoramiento(idAccionMejoramientoBcp As Integer) As DsMotivoEstadoAccionBcp
        Dim daoAccion As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)

        Return daoAccion.ConsultarMotivosDeEstadoPorAccionMejoramiento(idAccionMejoramientoBcp)
    End Function

    ''' <summary>
    ''' Stores each row's seleccionado flag against its reason id inside one transaction, so a
    ''' failure on any row rolls back the flags already written for earlier rows.
    ''' </summary>
    Public Sub GuardarSeleccionEstadoAccion(ByVal dsMotivoEstado As DsMotivoEstadoAccionBcp)
        Dim daoAccion As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
        Dim adminBaseDatos As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try
            adminBaseDatos.BeginTran()

            '   **** Guarda la relación del MotivoEstado con la AccionMejoramiento ***'
            Dim motivoEstado As DsMotivoEstadoAccionBcp.TblMotivoEstadoAccionBcpRow
            For Each motivoEstado In dsMotivoEstado.TblMotivoEstadoAccionBcp
                daoAccion.GuardarSeleccionMotivoEstado(motivoEstado.idMotivoEstadoAccionBcp, motivoEstado.seleccionado, adminBaseDatos)
            Next

            adminBaseDatos.CommitTran()
        Catch ex As Exception
            adminBaseDatos.RollbackTran()
            Throw ex
        Finally
            adminBaseDatos.Close()
        End Try
    End Sub

    Public Function ConsultaMotivoEstadoAccionporId(idMotivoEstadoAccionBcp As Integer) As DsMotivoEstadoAccionBcp
        Dim daoMotivoEstadoAccion As IDaoMotivoEstadoAccionBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoAccionBcp)
        Return daoMotivoEstadoAccion.ConsultaMotivoEstadoAccionporId(idMotivoEstadoAccionBcp)

    End Function

    Public Sub EliminarMotivoEstadoAccionBcp(idMotivoEstadoAccionBcp As Integer)
        Dim daoMotivoEstadoAccion As IDaoMotivoEstadoAccionBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoAccionBcp)
        daoMotivoEstadoAccion.EliminarMotivoEstadoAccionBcp(idMotivoEstadoAccionBcp)

    End Sub

    Public Sub GuardarMotivoEstadoAccionBcp(ByVal motivoEstado As DsMotivoEstadoAccionBcp)
        Dim daoMotivoEstadoAccion As IDaoMotivoEstadoAccionBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoAccionBcp)
        Dim adminBaseDatos As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Looks up an existing reason by the action id and reason text of the first row only, so
        ' the incoming dataset must hold at least one row.
        Dim dsResultado As DsMotivoEstadoAccionBcp = daoMotivoEstadoAccion.ConsultarMotivoPorDescripcionAndAccionMejoramiento(motivoEstado.TblMotivoEstadoAccionBcp.Item(0).idAccionMejoramientoBcp, motivoEstado.TblMotivoEstadoAccionBcp.Item(0).motivo)

        ' A match with a different id means another reason on this action already uses the text. A
        ' match with the same id is the record being edited. For example, saving id 5 with text
        ' found under id 7 throws, while text found under id 5, or no match at all, lets the save
        ' go ahead.
        If dsResultado.TblMotivoEstadoAccionBcp.Count > 0 AndAlso dsResultado.TblMotivoEstadoAccionBcp.Item(0).idMotivoEstadoAccionBcp <> motivoEstado.TblMotivoEstadoAccionBcp.Item(0).idMotivoEstadoAccionBcp Then
            Dim excepcion = New ExceptionLogicaNegocio()
            Dim errorNegocio = New ErrorLogicaNegocio()
            errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.MotivoEstadoRecomendacionYaExiste, motivoEstado.TblMotivoEstadoAccionBcp.Item(0).motivo)
            excepcion.agregarError(errorNegocio)
            Throw excepcion
        End If

        Try
            adminBaseDatos.BeginTran()
            ' The whole dataset, not just the row that was checked, is handed to the DAO together
            ' with the transaction's database object.
            daoMotivoEstadoAccion.GuardarMotivoEstadoAccionBcp(motivoEstado, adminBaseDatos)
            adminBaseDatos.CommitTran()
        Catch ex As Exception
            adminBaseDatos.RollbackTran()
            Throw ex
        Finally
            adminBaseDatos.Close()
        End Try
    End Sub

    Public Function ConsultarNumeroAccionesMejoramientoPorIdEstadoAccion(idEstadoAccion As Integer, idMonitoreoBcp As Integer) As Integer
        Dim daoMotivoEstadoAccion As IDaoMotivoEstadoAccionBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoAccionBcp)
        Return daoMotivoEstadoAccion.ConsultarNumeroAccionesMejoramientoPorIdEstadoAccion(idEstadoAccion, idMonitoreoBcp)
    End Function
End Class
End Namespace
