' Hooks the typed table's row-changing and column-changing events, which fire before a change is
' committed; both handlers leave the change as it is.
Partial Class DsTipoArea
    Partial Class TblTipoAreaDataTable

        Private Sub TblTipoAreaDataTable_TblTipoAreaRowChanging(ByVal sender As System.Object, ByVal e As TblTipoAreaRowChangeEvent) Handles Me.TblTipoAreaRowChanging

        End Sub

        Private Sub TblTipoAreaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches by column name, so only edits to the id column enter this branch.
            If (e.Column.ColumnName = Me.idTipoAreaColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
