' Adds handlers, attached with Handles, to the typed table's row-changing and column-changing
' events, which the DataTable raises before a row or column value is committed.
Partial Class DsEscenarioCategoria
    Partial Class TblEscenarioCategoriaDataTable

        Private Sub TblEscenarioCategoriaDataTable_TblEscenarioCategoriaRowChanging(ByVal sender As Object, ByVal e As TblEscenarioCategoriaRowChangeEvent) Handles Me.TblEscenarioCategoriaRowChanging

        End Sub

        Private Sub TblEscenarioCategoriaDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares column names, so only a change to idEscenarioCategoria enters this branch.
            If (e.Column.ColumnName = Me.idEscenarioCategoriaColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
