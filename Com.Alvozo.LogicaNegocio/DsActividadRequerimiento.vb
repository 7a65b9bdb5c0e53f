' Attaches row-changing and column-changing handlers to the activity-requirement table; neither
' alters values or cancels an edit, so every change goes through as given.
Partial Class DsActividadRequerimiento
    Partial Class TblActividadRequerimientoDataTable

        Private Sub TblActividadRequerimientoDataTable_TblActividadRequerimientoRowChanging(ByVal sender As System.Object, ByVal e As TblActividadRequerimientoRowChangeEvent) Handles Me.TblActividadRequerimientoRowChanging

        End Sub

        Private Sub TblActividadRequerimientoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Only edits to the identifier column reach this branch, and the branch takes no
            ' action.
            If (e.Column.ColumnName = Me.idActividadRequerimientoColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
