' Business-layer operations for non-compliance reasons within a monitoring and for the links
' between those reasons and offices, each resolving its DAO through LocalizadorAccesoDatos. Two
' writes are guarded by a check first: a reason cannot be deleted while office links still
' reference it, and it cannot be saved with text already used by another reason in the same
' monitoring. Both checks throw an ExceptionLogicaNegocio carrying one ErrorLogicaNegocio.
' Deleting and saving a reason run between BeginTran and CommitTran, roll back and rethrow on
' failure, and always close the database object. The link methods pass the database object
' straight to each DAO call.
Imports Com.Alvozo.Comunes
Imports System.Data.SqlClient
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio

Namespace GestorBCP
Public Class GestorMotivoIncumplimientoBcp

    ''' <summary>
    ''' Single shared instance, created on the first getInstance call; the constructor is private.
    ''' </summary>
    Private Shared instance As GestorMotivoIncumplimientoBcp = Nothing

    Private Sub New()

    End Sub

    Public Shared Function getInstance() As GestorMotivoIncumplimientoBcp
        If (IsNothing(instance)) Then
            instance = New GestorMotivoIncumplimientoBcp()
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Removes the office links of the reasons returned for this guide requirement and monitoring
    ''' pair. The reason rows themselves are not deleted, and rows without a link id are skipped.
    ''' </summary>
    Public Sub EliminarRelacionReqConMotivoIncumplimientoBcp(idGuiaCumplimientoRequerimiento As Integer, idMonitoreoBcp As Integer)
        Dim adminBaseDatos As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoBcp)
        Dim dsResultado As DsMotivoIncumplimientoBcp = daoMotivoIncumplimiento.ConsultarMotivosPorIdGuiaRequerimientoAndIdMonitoreo(idGuiaCumplimientoRequerimiento, idMonitoreoBcp)

        If dsResultado.TblMotivoIncumplimientoBcp.Count > 0 Then
            For Each item As DsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcpRow In dsResultado.TblMotivoIncumplimientoBcp
                ' Comparing with Nothing tests against the column type's default, which is zero
                ' for a numeric id, so zero marks a reason with no office link.
                If item.idOficinaMotivoIncumplBcp <> Nothing Then
                    daoMotivoIncumplimiento.EliminarRelacionOficinaMotIncBcp(item.idOficinaMotivoIncumplBcp, adminBaseDatos)
                End If
            Next
        End If
    End Sub

    Public Function ConsultarMotIncumplimientoBcpPorGuiaAndMonitoreo(idGuia As Integer, idMonitoreoBcp As Integer) As DsMotivoIncumplimientoBcp
        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoBcp)
        Return daoMotivoIncumplimiento.ConsultarMotivosPorIdGuiaRequerimientoAndIdMonitoreo(idGuia, idMonitoreoBcp)
    End Function

    Public Sub EliminarMotivoIncumplimiento(idMotivoIncBcp As Integer)
        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoBcp)
        ' Counts office links that still point at the reason. Any count above zero stops the
        ' delete before a transaction is opened, and the message is formatted with the reason id
        ' rather than its text.
        Dim numeroGuias As Integer = daoMotivoIncumplimiento.ContarMotIncumplimientoBcpEnOficinaMotivoIncumplimientoBcp(idMotivoIncBcp)
        If numeroGuias > 0 Then
            Dim excepcion = New ExceptionLogicaNegocio()
            Dim errorNegocio = New ErrorLogicaNegocio()
            errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.MotivoIncumplimientoRelacionadoConGuiaBcp, idMotivoIncBcp)
            excepcion.agregarError(errorNegocio)
            Throw excepcion
        End If
        Dim adminBaseDatos As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            adminBaseDatos.BeginTran()
            daoMotivoIncumplimiento.EliminarMotIncumplimientoBcp(idMotivoIncBcp, adminBaseDatos)
            adminBaseDatos.CommitTran()
        Catch ex As Exception
            adminBaseDatos.RollbackTran()
            Throw ex
        Finally
            adminBaseDatos.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Brings office links in line with each row's checkbox state. A selected row with no link gets
    ''' one inserted, and an unselected row with a link has that link deleted. The other two
    ''' combinations are left alone. For example, rows (selected, no link), (unselected, link 9) and
    ''' (selected, link 4) give one insert, one delete of link 9 and no change to link 4.
    ''' </summary>
    Public Sub GuardarRelOficinaMotivoIncumplimientoBcp(dsMotivo As DsMotivoIncumplimientoBcp)
        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoBcp)
        Dim adminBaseDatos As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        For Each item As DsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcpRow In dsMotivo.TblMotivoIncumplimientoBcp
            If item.seleccionado Then
                ' Se marco un motivo de incumplimiento 
                If item.idOficinaMotivoIncumplBcp = Nothing Then
                    ' Se inserta el motivo de incumplimiento 
                    daoMotivoIncumplimiento.InsertarRelacionOficinaMotIncBcp(item, adminBaseDatos)
                End If
            Else
                'Se desmarco el motivo de incumplimiento
                If item.seleccionado = False AndAlso item.idOficinaMotivoIncumplBcp <> Nothing Then
                    daoMotivoIncumplimiento.EliminarRelacionOficinaMotIncBcp(item.idOficinaMotivoIncumplBcp, adminBaseDatos)
                End If
            End If
        Next
    End Sub

    Public Function ConsultarMotivoIncBcpPorId(ByVal idMotivoIncBcp As Integer) As DsMotivoIncumplimientoBcp
        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoBcp)
        Return daoMotivoIncumplimiento.ConsultarMotivoIncBcpPorId(idMotivoIncBcp)

    End Function

    Public Sub GuardarMotivoIncBcp(motivo As DsMotivoIncumplimientoBcp)
        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoBcp)
        Dim resultado As Integer
        Dim adminBaseDatos As IDataBase

        ' The duplicate check here is scoped by monitoring rather than by action. It uses the text
        ' and idMonitoreoBcp of the first row, so the dataset must hold at least one row.
        Dim dsResultado As DsMotivoIncumplimientoBcp = daoMotivoIncumplimiento.ConsultarMotivoIncPorDescripcionAndIdMonitoreo(motivo.TblMotivoIncumplimientoBcp.Item(0).motivo, motivo.TblMotivoIncumplimientoBcp.Item(0).idMonitoreoBcp)

        ' A hit with a different id is a conflict; a hit with the same id is the record being
        ' edited; no hit is a new reason. For example, saving id 3 whose text already belongs to
        ' id 8 throws.
        If dsResultado.TblMotivoIncumplimientoBcp.Count > 0 AndAlso dsResultado.TblMotivoIncumplimientoBcp.Item(0).idMotivoIncumplimientoBcp <> motivo.TblMotivoIncumplimientoBcp.Item(0).idMotivoIncumplimientoBcp Then
            Dim excepcion = New ExceptionLogicaNegocio()
            Dim errorNegocio = New ErrorLogicaNegocio()
            errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.MotivoIncumplimientoYaExiste, motivo.TblMotivoIncumplimientoBcp.Item(0).motivo)
            excepcion.agregarError(errorNegocio)
            Throw excepcion
        End If

        ' The database service is fetched only after the duplicate check has passed.
        adminBaseDatos = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            adminBaseDatos.BeginTran()
            ' Only the first row is handed to the DAO, so any further rows in the dataset are not
            ' saved here.
            resultado = daoMotivoIncumplimiento.GuardarMotivoIncBcp(motivo.TblMotivoIncumplimientoBcp.Item(0), adminBaseDatos)
            adminBaseDatos.CommitTran()
        Catch ex As Exception
            adminBaseDatos.RollbackTran()
            Throw ex
        Finally
            adminBaseDatos.Close()
        End Try
    End Sub

    Public Function ConsultarMotivosIncumplimientoBcpPorMonitoreo(idMonitoreoBcp As Integer) As DsMotivoIncumplimientoBcp
        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoBcp)
        Return daoMotivoIncumplimiento.ConsultarMotivosIncumplimientoBcpPorMonitoreo(idMonitoreoBcp)

    End Function

    Public Function ConsultarNumVecesDeMotivoIncumplimientoPorOficina(idOficina As Integer, idMotivoIncumplimientoBcp As Integer) As Integer
        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoBcp)
        Return daoMotivoIncumplimiento.ConsutarNumMotivosIncumplimientoPorOficina(idOficina, idMotivoIncumplimientoBcp)
    End Function
End Class
End Namespace
