' Handles the non-compliance reasons of a monitoring and their links to offices. Reads delegate
' straight to the DAO from LocalizadorAccesoDatos. Writes take an IDataBase, begin a transaction,
' pass it to the DAO and commit, or roll back and rethrow. Deleting a reason is refused while
' office links still count it, and saving is refused when another reason with the same text exists
' in the same monitoring. Link upkeep compares each row's seleccionado flag with whether it
' already has a link id, and inserts or deletes only what differs.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos

Namespace GestorSGR
Public Class GestorMotivoIncumplimiento

#Region "Singlenton"
    ''' <summary>
    ''' Lazily created shared instance; the private constructor prevents other instances.
    ''' </summary>
    Private Shared instance As GestorMotivoIncumplimiento = Nothing

    Private Sub New()
    End Sub

    'Factory method
    Public Shared Function getInstance() As GestorMotivoIncumplimiento
        If IsNothing(instance) Then
            instance = New GestorMotivoIncumplimiento()
        End If
        Return instance
    End Function
#End Region

#Region "Métodos Públicos"

    Public Function ConsultarMotivosPorIdGuiaAndIdMonitoreo(ByVal idGuia As Integer, ByVal idMonitoreo As Integer) As DsMotivoIncumplimiento
        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimiento = _
            LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimiento)
        Return daoMotivoIncumplimiento.ConsultarMotivosPorIdGuiaAndIdMonitoreo(idGuia, idMonitoreo)
    End Function

    Public Sub EliminarMotivoIncumplimiento(ByVal id As Integer)
        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimiento = _
            LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimiento)

        'Verificar que el motivoIncumplimiento no este relacionado con una guia
        Dim cantidadEnGuias As Integer = daoMotivoIncumplimiento.ContarMotivoIncumplimientoEnOficinaMotivoIncumplimiento(id)
        ' Any count above zero blocks the delete with a business exception naming the id; the
        ' check runs before the connection is obtained, so nothing is opened when it fails.
        If cantidadEnGuias > 0 Then
            Dim appException As New ExceptionLogicaNegocio
            Dim logicError As New ErrorLogicaNegocio
            logicError.Descripcion = String.Format(My.Resources.DescripcionErrores.MotivoIncumplimientoRelacionadoConGuia, id)
            appException.agregarError(logicError)
            Throw appException
        End If

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try
            db.BeginTran()
            daoMotivoIncumplimiento.EliminarMotivoIncumplimiento(id, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Brings the office links in line with each row's checkbox state, all rows inside one
    ''' transaction.
    ''' </summary>
    Public Sub GuardarRelacionOficinaMotivoIncumplimiento(ByVal dsMotivo As DsMotivoIncumplimiento)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimiento = _
            LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimiento)

        Try
        db.BeginTran()
        For Each row As DsMotivoIncumplimiento.TblMotivoIncumplimientoRow In dsMotivo.TblMotivoIncumplimiento.Rows
            If row.seleccionado Then
                ' An idOficinaMotivoIncumplimiento of 0 means no link exists yet, so a selected
                ' row with 0 is inserted while a selected row that already has an id is left
                ' untouched.
                If row.idOficinaMotivoIncumplimiento = 0 Then
                    daoMotivoIncumplimiento.InsertarRelacionOficinaMotivoIncumplimiento(row, db)
                End If
            Else
                If Not row.seleccionado Then
                    ' An unselected row with a link id loses that link; unselected rows with 0
                    ' were never linked and are skipped. For example, rows (selected, 0),
                    ' (selected, 7), (unselected, 9), (unselected, 0) give one insert and one
                    ' delete of link 9.
                    If row.idOficinaMotivoIncumplimiento <> 0 Then
                        daoMotivoIncumplimiento.EliminarRelacionOficinaMotivoIncumplimiento(row.idOficinaMotivoIncumplimiento, db)
                    End If
                End If
            End If
        Next
        ' Committing only after the loop means a failure on any row rolls back every insert and
        ' delete made by this call.
        db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Read-only lookups here and below delegate straight to the DAO with no connection managed in
    ''' this class.
    ''' </summary>
    Public Function CargarMotivoIncumplimiento(ByVal idMotivoIncumplimiento As Integer) As DsMotivoIncumplimiento
        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimiento)
        Return daoMotivoIncumplimiento.ConsultarMotivoIncumplimientoPoridMotivoIncumplimiento(idMotivoIncumplimiento)
    End Function

    Public Sub GuardarMotivoIncumplimiento(ByVal motivo As DsMotivoIncumplimiento)
        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimiento)

        'Valida que el motivo no exista
        Dim ds As DsMotivoIncumplimiento = daoMotivoIncumplimiento.ConsultarMotivoIncumplimientoPorMotivoAndIdMonitoreo(motivo.TblMotivoIncumplimiento(0).motivo, _
                                                                                                                        motivo.TblMotivoIncumplimiento(0).idMonitoreoActual)
        ' Uniqueness is per monitoring: the first row's motivo and idMonitoreoActual are looked
        ' up. A match with another id raises the business exception, while a match with the same
        ' id is the record itself being updated.
        If ds.TblMotivoIncumplimiento.Count > 0 Then
            If ds.TblMotivoIncumplimiento(0).idMotivoIncumplimiento <> motivo.TblMotivoIncumplimiento(0).idMotivoIncumplimiento Then
                Dim appException As New ExceptionLogicaNegocio
                Dim logicError As New ErrorLogicaNegocio
                logicError.Descripcion = String.Format(My.Resources.DescripcionErrores.MotivoIncumplimientoYaExiste, motivo.TblMotivoIncumplimiento(0).motivo)
                appException.agregarError(logicError)
                Throw appException
            End If
        End If

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            Dim id As Integer = daoMotivoIncumplimiento.GuardarMotivoIncumplimiento(motivo, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every office link of the reasons returned for this guide and monitoring, passing the
    ''' shared connection to each delete. Rows with link id 0 have nothing to remove, and the
    ''' connection is closed in Finally.
    ''' </summary>
    Public Sub EliminarRelacionFilaGuiaConMotivoIncumplimiento(ByVal idGuiaAutoaseguramientoControl As Integer, ByVal idMonitoreoActual As Integer)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
        Dim daoMotivoIncumplimiento As IDaoMotivoIncumplimiento = _
                LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimiento)

        Dim dsMotivosIncimplimiento As DsMotivoIncumplimiento = daoMotivoIncumplimiento.ConsultarMotivosPorIdGuiaAndIdMonitoreo(idGuiaAutoaseguramientoControl, idMonitoreoActual)

        For Each row As DsMotivoIncumplimiento.TblMotivoIncumplimientoRow In dsMotivosIncimplimiento.TblMotivoIncumplimiento.Rows
            If row.idOficinaMotivoIncumplimiento <> 0 Then
                daoMotivoIncumplimiento.EliminarRelacionOficinaMotivoIncumplimiento(row.idOficinaMotivoIncumplimiento, db)
            End If
        Next
        Finally
            db.Close()
        End Try
    End Sub

    Public Function ConsultarIncumplimientosPorAmenazaAndMonitoreo(ByVal idEstudioAmenaza As Integer, ByVal idMonitoreoActual As Integer) As DsMotivoIncumplimiento
        Dim dao As IDaoMotivoIncumplimiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimiento)

        Return dao.ConsultarIncumplimientosPorAmenazaAndMonitoreo(idEstudioAmenaza, idMonitoreoActual)
    End Function

    Function ConsultarMotivosIncumplimientoPorIDMonitoreo(ByVal idMonitoreoActual As Integer) As DsMotivoIncumplimiento
        Dim dao As IDaoMotivoIncumplimiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimiento)

        Return dao.ConsultarMotivosIncumplimientoPorIDMonitoreo(idMonitoreoActual)

    End Function

    Function ConsultarNumeroVecesPresecenciaMotivoIncEnOficina(ByVal idEstudioOficina As Integer, _
                                                               ByVal idMotivoIncumplimiento As Integer) _
                                                               As Integer

        Dim dao As IDaoMotivoIncumplimiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimiento)

        Return dao.ConsultarNumeroVecesPresecenciaMotivoIncEnOficina(idEstudioOficina, idMotivoIncumplimiento)
    End Function
#End Region
End Class
End Namespace
