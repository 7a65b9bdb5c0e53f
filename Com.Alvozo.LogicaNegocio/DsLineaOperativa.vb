' Attaches handlers to the typed table's row-changing and column-changing events, which the table
' raises before a row or a single value is committed.
Partial Class DsLineaOperativa
    Partial Class TblLineaOperativaDataTable

        Private Sub TblLineaOperativaDataTable_TblLineaOperativaRowChanging(ByVal sender As System.Object, ByVal e As TblLineaOperativaRowChangeEvent) Handles Me.TblLineaOperativaRowChanging

        End Sub

        Private Sub TblLineaOperativaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches by column name, so only edits to the idLineaOperativa column enter this
            ' branch.
            If (e.Column.ColumnName = Me.idLineaOperativaColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
