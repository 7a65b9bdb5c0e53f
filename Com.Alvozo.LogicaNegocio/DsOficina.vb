' Attaches handlers to the office table's row-changing and column-changing events, which the table
' raises before a change is committed.
Partial Class DsOficina
    Partial Class TblOficinaDataTable

        Private Sub TblOficinaDataTable_TblOficinaRowChanging(ByVal sender As System.Object, ByVal e As TblOficinaRowChangeEvent) Handles Me.TblOficinaRowChanging

        End Sub

        Private Sub TblOficinaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Only edits to the idOficina column enter this branch.
            If (e.Column.ColumnName = Me.idOficinaColumn.ColumnName) Then
            End If
        End Sub

    End Class

End Class
