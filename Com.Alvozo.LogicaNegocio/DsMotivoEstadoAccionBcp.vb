' Extends the typed dataset's table with handlers for its row-changing and column-changing events,
' which are raised before a change is committed; neither handler alters the row or the proposed
' value.
Partial Public Class DsMotivoEstadoAccionBcp

    Partial Public Class TblMotivoEstadoAccionBcpDataTable

        Private Sub TblMotivoEstadoAccionBcpDataTable_TblMotivoEstadoAccionBcpRowChanging(ByVal sender As System.Object, ByVal e As TblMotivoEstadoAccionBcpRowChangeEvent) Handles Me.TblMotivoEstadoAccionBcpRowChanging

        End Sub

        Private Sub TblMotivoEstadoAccionBcpDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' The names match only when the id column's value is changing; the branch takes no
            ' action, so the proposed value is kept.
            If (e.Column.ColumnName = Me.idMotivoEstadoAccionBcpColumn.ColumnName) Then
            End If
        End Sub

    End Class

End Class
