' Manages the risk subcategories linked to an operational event: lists those of one category for
' an event, saves a selection, and removes an event's relations. Both writes run inside a
' transaction on an IDataBase from the locator, rolled back on failure and closed in the Finally.
' The selection save follows the same rule as the other event relations: selected rows with id 0
' are inserted and unselected rows with an id are removed.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR

Namespace GestorRERO
Public Class GestorEventoSubcategoria
    Private Shared instance As GestorEventoSubcategoria = Nothing
    Private Sub New()
    End Sub

    Public Shared Function getInstance() As GestorEventoSubcategoria
        If IsNothing(instance) Then
            instance = New GestorEventoSubcategoria()
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Both ids are passed unchanged to the DAO, which does the filtering.
    ''' </summary>
    Public Function ConsultarSubcategoriasAsociadasAEvento(ByVal IdEventoOperativo As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoSubcategoria
        Dim dao As IDaoEventoSubcategoria
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoSubcategoria)
        Return dao.ConsultarSubcategoriasAsociadasAEvento(IdEventoOperativo, idCategoriaRiesgo)
    End Function

    Public Sub GuardarRelacionEventoSubcategoria(ByVal eventoSubcategoria As DsEventoSubcategoria)
        Dim dao As IDaoEventoSubcategoria
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoSubcategoria)

        Dim gestor As GestorEstudio = GestorEstudio.getInstance
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            ' Rows are handled one at a time in table order; a failure on any row also rolls back
            ' the inserts and removals already made for earlier rows.
            For Each subcategoria As DsEventoSubcategoria.TblEventoSubcategoriaRow In eventoSubcategoria.TblEventoSubcategoria.Rows
                If subcategoria.seleccionado Then
                    'Insertar
                    If subcategoria.idEventoSubcategoria = 0 Then
                        dao.InsertarEventoSubcategoria(subcategoria, db)
                    End If
                Else
                    'Eliminar
                    If Not subcategoria.seleccionado AndAlso subcategoria.idEventoSubcategoria <> 0 Then
                        gestor.EliminacionEnCascada("EventoSubcategoria", "idEventoSubcategoria", CType(subcategoria.idEventoSubcategoria, String), db)
                    End If
                End If
            Next
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Takes only the event id and no category, and commits in a transaction of its own, separate
    ''' from any selection save.
    ''' </summary>
    Public Sub EliminarRelacionEventoSubcategorias(ByVal idEventoOperativo As Integer)
        Dim dao As IDaoEventoSubcategoria
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoSubcategoria)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            dao.EliminarRelacionesEventoSubcategoria(idEventoOperativo, db)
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
