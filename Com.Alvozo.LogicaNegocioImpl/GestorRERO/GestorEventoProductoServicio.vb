' Manages which products or services are linked to an operational event: lists the candidates for
' an event and company and saves the selection. Saving walks every row in one transaction,
' inserting selected rows whose idEventoProductoServicio is 0 and removing unselected rows that
' already have an id, and rolls back all changes if any step fails.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR

Namespace GestorRERO
Public Class GestorEventoProductoServicio
    Private Shared instance As GestorEventoProductoServicio = Nothing
    Private Sub New()
    End Sub

    Public Shared Function getInstance() As GestorEventoProductoServicio
        If IsNothing(instance) Then
            instance = New GestorEventoProductoServicio()
        End If
        Return instance
    End Function

    Public Function ConsultarEventoProductosServicioParaRelacionar(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsEventoProductoServicio
        Dim dao As IDaoEventoProductoServicio
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoProductoServicio)
        Return dao.ConsultarEventoProductosServicioParaRelacionar(idEventoOperativo, idEmpresa)
    End Function

    ''' <summary>
    ''' Unlike the accounting-account relation, no total is checked before saving; selected rows
    ''' already linked and unselected rows never linked cause no call.
    ''' </summary>
    Public Sub GuardarRelacionEventoProductoServicio(ByVal eventoProductoServicio As DsEventoProductoServicio)
        Dim dao As IDaoEventoProductoServicio
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoProductoServicio)

        Dim gestor As GestorEstudio = GestorEstudio.getInstance
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            For Each productoServicio As DsEventoProductoServicio.TblEventoProductoServicioRow In eventoProductoServicio.TblEventoProductoServicio.Rows
                If productoServicio.seleccionado Then
                    'Insertar
                    If productoServicio.idEventoProductoServicio = 0 Then
                        dao.InsertarEventoProductoServicio(productoServicio, db)
                    End If
                Else
                    'Eliminar
                    If Not productoServicio.seleccionado AndAlso productoServicio.idEventoProductoServicio <> 0 Then
                        ' The removal receives the open db, so it commits or rolls back together
                        ' with the inserts made in this loop.
                        gestor.EliminacionEnCascada("EventoProductoServicio", "idEventoProductoServicio", CType(productoServicio.idEventoProductoServicio, String), db)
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
End Class
End Namespace
