' Adds handlers to the typed dataset's table for the events raised before row and column changes;
' neither handler modifies data, so edits go through unchanged.
Partial Public Class DsCapituloOficinaAuditoria
    Partial Public Class TblCapituloOficinaAuditoriaDataTable

        Private Sub TblCapituloOficinaAuditoriaDataTable_TblCapituloOficinaAuditoriaRowChanging(ByVal sender As System.Object, ByVal e As TblCapituloOficinaAuditoriaRowChangeEvent) Handles Me.TblCapituloOficinaAuditoriaRowChanging

        End Sub

        Private Sub TblCapituloOficinaAuditoriaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' The match is by column name, so only edits to the id column enter this branch, and
            ' the branch takes no action.
            If (e.Column.ColumnName = Me.idCapituloOficinaAuditoriaColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
