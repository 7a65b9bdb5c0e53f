' Manages the reasons attached to the recommendation state of treatment actions. Methods fetch the
' motivo DAO from LocalizadorAccesoDatos and delegate to it. Writes that must be atomic run on an
' IDataBase transaction that is committed on success, rolled back and rethrown on failure, and
' closed in Finally. Saving first checks that no other record has the same reason text for the
' same treatment action. Removal by action reuses the single delete for each of the action's
' reasons.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos

Namespace GestorSGR
Public Class GestorMotivo

#Region " Singleton "
    Private Shared instance As GestorMotivo = Nothing

    Private Sub New()

    End Sub

    'Factory method
    Public Shared Function getInstance() As GestorMotivo

        If IsNothing(instance) Then
            instance = New GestorMotivo()
        End If

        Return instance
    End Function

#End Region

    ''' <summary>
    ''' Procesa la selección de los checkbox del datagrid,
    ''' y envia a la capa de datos las filas seleccionadas para ser agregadas a los motivos de estado de recomendación
    ''' </summary>
    Public Sub GuardarSeleccionMotivos(ByVal dsMotivo As DsMotivoEstadoRecomendacion)

        Dim daoMotivoEstadoRecomendacion As IDaoMotivoEstadoRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoRecomendacion)

        ' Only rows whose seleccionado flag is set reach the DAO, one call per row, with no
        ' connection or transaction opened here.
        For Each row As DsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacionRow In dsMotivo.TbMotivoEstadoRecomendacion.Rows
            If row.seleccionado Then
                daoMotivoEstadoRecomendacion.GuardarSeleccionMotivoEstadoRecomendacion(row)
            End If
        Next
    End Sub

    Public Sub GuardarMotivoEstadoRecomendacion(ByVal motivoEstadoRecomendacion As DsMotivoEstadoRecomendacion)
        Dim daoMotivoEstadoRecomendacion As IDaoMotivoEstadoRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoRecomendacion)

        ' The duplicate check reads only the first row, searching by its motivo text and
        ' idAccionTratamiento.
        Dim ds As DsMotivoEstadoRecomendacion = daoMotivoEstadoRecomendacion.
                    ConsultarMotivoEstadoRecomendacionPormotivoAndidAccionTratamiento(motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).motivo,
                                                                                                motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).idAccionTratamiento)

        If ds.TbMotivoEstadoRecomendacion.Count > 0 Then
            ' A match with the same id is the record being edited and passes. A match with another
            ' id means the reason already exists for that action, so a business exception with the
            ' formatted message is thrown before any connection is obtained.
            If ds.TbMotivoEstadoRecomendacion(0).idMotivoEstadoRecomendacion <> motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).idMotivoEstadoRecomendacion Then
                Dim appException As New ExceptionLogicaNegocio
                Dim logicError As New ErrorLogicaNegocio
                logicError.Descripcion = String.Format(My.Resources.DescripcionErrores.MotivoEstadoRecomendacionYaExiste, motivoEstadoRecomendacion.TbMotivoEstadoRecomendacion(0).motivo)
                appException.agregarError(logicError)
                Throw appException
            End If
        End If

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            ' The DAO receives the open connection, so the save is committed or rolled back as a
            ' whole.
            Dim id As Long = daoMotivoEstadoRecomendacion.GuardarMotivoEstadoRecomendacion(motivoEstadoRecomendacion, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    Public Function ConsultarMotivoEstadoRecomendacionPoridMotivoEstadoRecomendacion(ByVal idMotivoEstadoRecomendacion As Integer) As DsMotivoEstadoRecomendacion
        Dim daoMotivoEstadoRecomendacion As IDaoMotivoEstadoRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoRecomendacion)
        Return daoMotivoEstadoRecomendacion.ConsultarMotivoEstadoRecomendacionPoridMotivoEstadoRecomendacion(idMotivoEstadoRecomendacion)
    End Function

    Public Function ConsultarMotivoEstadoRecomendacionPormotivoAndidAccionTratamiento(ByVal motivo As String, ByVal idAccionTratamiento As Integer) As DsMotivoEstadoRecomendacion
        Dim daoMotivoEstadoRecomendacion As IDaoMotivoEstadoRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoRecomendacion)
        Return daoMotivoEstadoRecomendacion.ConsultarMotivoEstadoRecomendacionPormotivoAndidAccionTratamiento(motivo, idAccionTratamiento)
    End Function

    ''' <summary>
    ''' Deletes one reason by id in its own transaction.
    ''' </summary>
    Sub EliminarMotivoEstadoRecomendacion(ByVal id As Integer)
        Dim daoMotivoEstadoRecomendacion As IDaoMotivoEstadoRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoRecomendacion)

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            daoMotivoEstadoRecomendacion.EliminarMotivoEstadoRecomendacion(id, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex

        Finally
            db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fetches all reasons of the treatment action through GestorAccionTratamiento and deletes them
    ''' one by one with EliminarMotivoEstadoRecomendacion. Each delete commits on its own, so if one
    ''' fails the earlier ones stay deleted. An action with no reasons deletes nothing.
    ''' </summary>
    Sub EliminarRelacionConMotivoEstadoRecomendacion(ByVal idAccionTratamiento As Integer)
        Dim gestorAccionTratamiento As GestorAccionTratamiento = GestorAccionTratamiento.getInstance

        Dim dsMotivoEstado As DsMotivoEstadoRecomendacion
        dsMotivoEstado = gestorAccionTratamiento.ConsultarMotivosPorIdAccionTratamiento(idAccionTratamiento)

        For Each row As DsMotivoEstadoRecomendacion.TbMotivoEstadoRecomendacionRow In dsMotivoEstado.TbMotivoEstadoRecomendacion.Rows
            EliminarMotivoEstadoRecomendacion(row.idMotivoEstadoRecomendacion)
        Next
    End Sub
End Class

End Namespace
